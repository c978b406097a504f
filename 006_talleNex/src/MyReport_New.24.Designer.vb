Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MasterRow
        Inherits Global.System.Data.DataRow
        
        Private tableMaster As MasterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pattern_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.pattern_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pattern_type' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.pattern_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property start_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.start_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'start_date' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.start_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property end_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.end_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'end_date' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.end_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property on_days() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.on_daysColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'on_days' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.on_daysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property days_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.days_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'days_status' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.days_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property country() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.countryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'country' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.countryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pin_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.pin_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pin_code' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.pin_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property std_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.std_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'std_code' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.std_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property state() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'state' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property code() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property website() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.websiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'website' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.websiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property deductvalue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMaster.deductvalueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deductvalue' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.deductvalueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property rules() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.rulesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rules' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.rulesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property timevalue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMaster.timevalueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'timevalue' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.timevalueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shift_start() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.shift_startColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shift_start' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.shift_startColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shift_end() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.shift_endColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shift_end' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.shift_endColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bank_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.bank_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bank_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.bank_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property grp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.grp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'grp_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.grp_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property amount() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.amountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'amount' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.amountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calculation_base() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.calculation_baseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calculation_base' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.calculation_baseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calculation_style() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.calculation_styleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calculation_style' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.calculation_styleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property app_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.app_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'app_date' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.app_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property max_amt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMaster.max_amtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'max_amt' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.max_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calc_mode() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.calc_modeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calc_mode' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.calc_modeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ded_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.ded_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ded_type' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.ded_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property formula_txt() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.formula_txtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'formula_txt' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.formula_txtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property min_salary() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.min_salaryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'min_salary' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.min_salaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property max_salary() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.max_salaryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'max_salary' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.max_salaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property per_amt() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.per_amtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'per_amt' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.per_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ded_amt() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.ded_amtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ded_amt' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.ded_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calc_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.calc_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'calc_type' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.calc_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bon_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.bon_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bon_id' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.bon_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bon_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.bon_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bon_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.bon_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property min_workdays() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.min_workdaysColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'min_workdays' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.min_workdaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bon_calcmode() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.bon_calcmodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bon_calcmode' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.bon_calcmodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property if_perc() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.if_percColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'if_perc' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.if_percColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property wages_bon() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.wages_bonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'wages_bon' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.wages_bonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property max_bon_amnt() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.max_bon_amntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'max_bon_amnt' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.max_bon_amntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ot_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.ot_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ot_id' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.ot_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ot_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.ot_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ot_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.ot_nameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
