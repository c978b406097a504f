Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Dt_Bank_MasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pension_wages() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.pension_wagesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pension_wages' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.pension_wagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pension_amount() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.pension_amountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pension_amount' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.pension_amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac01' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac10' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emplr_contr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.emplr_contrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emplr_contr' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.emplr_contrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac21' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac22' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_roundoff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.pf_roundoffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_roundoff' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.pf_roundoffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property wages_ac21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.wages_ac21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'wages_ac21' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.wages_ac21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac2_amt_base() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac2_amt_baseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac2_amt_base' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac2_amt_baseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac22_amt_base() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac22_amt_baseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac22_amt_base' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac22_amt_baseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_emp_wages() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.pf_emp_wagesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_emp_wages' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.pf_emp_wagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_employer_wages() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.pf_employer_wagesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_employer_wages' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.pf_employer_wagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property esic_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.esic_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'esic_name' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.esic_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property app_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.app_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'app_date' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.app_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property esic_wageslimit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.esic_wageslimitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'esic_wageslimit' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.esic_wageslimitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property employee_contr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.employee_contrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'employee_contr' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.employee_contrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property roundoff_ee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.roundoff_eeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'roundoff_ee' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.roundoff_eeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property employer_contr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.employer_contrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'employer_contr' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.employer_contrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property roundoff_er() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.roundoff_erColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'roundoff_er' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.roundoff_erColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ac2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.ac2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ac2' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.ac2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PF_FORM12A_DATA() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.PF_FORM12A_DATAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PF_FORM12A_DATA' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.PF_FORM12A_DATAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emp_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.emp_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_id' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.emp_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property employee_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.employee_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'employee_code' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.employee_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.emp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_name' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.emp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tran_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.tran_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tran_date' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.tran_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property amt_receivable() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.amt_receivableColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'amt_receivable' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.amt_receivableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property installment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.installmentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'installment' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.installmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_installment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.tot_installmentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_installment' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.tot_installmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tran_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.tran_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tran_id' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.tran_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property receipt_amt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.receipt_amtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'receipt_amt' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.receipt_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pending_amt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDt_Bank_Master.pending_amtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pending_amt' in table 'Dt_Bank_Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDt_Bank_Master.pending_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetidNull()
            Me(Me.tableDt_Bank_Master.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbank_nameNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.bank_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbank_nameNull()
            Me(Me.tableDt_Bank_Master.bank_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdisp_nameNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.disp_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdisp_nameNull()
            Me(Me.tableDt_Bank_Master.disp_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isifsc_codeNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.ifsc_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setifsc_codeNull()
            Me(Me.tableDt_Bank_Master.ifsc_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isaccount_noNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.account_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setaccount_noNull()
            Me(Me.tableDt_Bank_Master.account_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbank_addressNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.bank_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbank_addressNull()
            Me(Me.tableDt_Bank_Master.bank_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbank_websiteNull() As Boolean
            Return Me.IsNull(Me.tableDt_Bank_Master.bank_websiteColumn)
        End Function
        
    End Class
    
End Class
