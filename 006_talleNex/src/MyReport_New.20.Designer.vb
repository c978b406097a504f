Option Strict Off
Option Explicit On

Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Emp_Info_PaySlipRow
        Inherits Global.System.Data.DataRow
        
        Private tableEmp_Info_PaySlip As Emp_Info_PaySlipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Joining_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Joining_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Joining Date' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Joining_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bank_account() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.bank_accountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bank_account' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.bank_accountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mobile_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Mobile_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mobile No' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Mobile_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_hour() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.tot_hourColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_hour' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.tot_hourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property paid() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.paidColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'paid' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.paidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sno() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.snoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sno' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.snoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property day_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.day_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'day_status' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.day_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property days() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.daysColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'days' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.daysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dob() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.dobColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dob' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.dobColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property email() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.emailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.emailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Comp_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_ID' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Comp_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Company_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Company_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company Name' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Company_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Comp_AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Address' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Comp_AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property img_data() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.img_dataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'img_data' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.img_dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alw_rate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.alw_rateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alw_rate' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.alw_rateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ded_rate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.ded_rateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ded_rate' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.ded_rateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ded_amt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.ded_amtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ded_amt' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.ded_amtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Left_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Left_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Left Date' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Left_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property gender() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.genderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gender' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.genderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Confirm_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Confirm_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Confirm Date' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Confirm_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Retire_Date() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Retire_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Retire Date' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Retire_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Employeement_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Employeement_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Employeement Type' in table 'Emp_Info_PaySlip' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Employeement_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Birth_Place() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Birth_PlaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Birth_Place' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Birth_PlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Permanent_Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Permanent_AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Permanent Address' in table 'Emp_Info_PaySlip' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Permanent_AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mother_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Mother_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mother Name' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Mother_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Emp_Group() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.Emp_GroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Emp Group' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.Emp_GroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Grade() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.GradeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Grade' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.GradeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Permanent() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.PermanentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Permanent' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.PermanentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Probation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.ProbationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Probation' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.ProbationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_num() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.row_numColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'row_num' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.row_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nominee_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.nominee_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nominee_name' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.nominee_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pf_per() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.pf_perColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pf_per' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.pf_perColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property esic_per() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.esic_perColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'esic_per' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.esic_perColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pension_per() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.pension_perColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pension_per' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.pension_perColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property contact_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip.contact_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contact_no' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip.contact_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _address() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmp_Info_PaySlip._addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address' in table 'Emp_Info_PaySlip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmp_Info_PaySlip._addressColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
