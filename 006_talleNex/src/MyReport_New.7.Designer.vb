Option Strict Off
Option Explicit On

Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of MasterRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddMasterRow(ByVal id As Integer, ByVal name As String, ByVal disp_name As String, ByVal branch_phoneno As String, ByVal branch_email As String, ByVal branch_mobileno As String, ByVal address As String, ByVal remarks As String, ByVal applicable_date As String, ByVal first_weekly_off As String, ByVal second_weekly_off As String, ByVal applicable_month As String, ByVal category_name As String, ByVal shift_grp_name As String, ByVal pattern_type As String, ByVal start_date As String, ByVal end_date As String, ByVal on_days As String, ByVal days_status As String, ByVal country As String, ByVal pin_code As String, ByVal std_code As String, ByVal state As String, ByVal code As String, ByVal website As String, ByVal deductvalue As Integer, ByVal rules As String, ByVal timevalue As Integer, ByVal shift_start As String, ByVal shift_end As String, ByVal bank_name As String, ByVal grp_name As String, ByVal amount As String, ByVal calculation_base As String, ByVal calculation_style As String, ByVal app_date As String, ByVal max_amt As Decimal, ByVal calc_mode As String, ByVal ded_type As String, ByVal formula_txt As String, ByVal min_salary As String, ByVal max_salary As String, ByVal per_amt As String, ByVal ded_amt As String, ByVal calc_type As String, ByVal bon_id As String, ByVal bon_name As String, ByVal min_workdays As String, ByVal bon_calcmode As String, ByVal if_perc As String, ByVal wages_bon As String, ByVal max_bon_amnt As String, ByVal ot_id As String, ByVal ot_name As String, ByVal pay_rate As String, ByVal max_ot_alwd As String, ByVal round_off As String, ByVal formula As String, ByVal round_type As String) As MasterRow
            Dim rowMasterRow As MasterRow = CType(Me.NewRow,MasterRow)
            Dim columnValuesArray() As Object = New Object() {id, name, disp_name, branch_phoneno, branch_email, branch_mobileno, address, remarks, applicable_date, first_weekly_off, second_weekly_off, applicable_month, category_name, shift_grp_name, pattern_type, start_date, end_date, on_days, days_status, country, pin_code, std_code, state, code, website, deductvalue, rules, timevalue, shift_start, shift_end, bank_name, grp_name, amount, calculation_base, calculation_style, app_date, max_amt, calc_mode, ded_type, formula_txt, min_salary, max_salary, per_amt, ded_amt, calc_type, bon_id, bon_name, min_workdays, bon_calcmode, if_perc, wages_bon, max_bon_amnt, ot_id, ot_name, pay_rate, max_ot_alwd, round_off, formula, round_type}
            rowMasterRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMasterRow)
            Return rowMasterRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MasterDataTable = CType(MyBase.Clone,MasterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MasterDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columndisp_name = MyBase.Columns("disp_name")
            Me.columnbranch_phoneno = MyBase.Columns("branch_phoneno")
            Me.columnbranch_email = MyBase.Columns("branch_email")
            Me.columnbranch_mobileno = MyBase.Columns("branch_mobileno")
            Me.columnaddress = MyBase.Columns("address")
            Me.columnremarks = MyBase.Columns("remarks")
            Me.columnapplicable_date = MyBase.Columns("applicable_date")
            Me.columnfirst_weekly_off = MyBase.Columns("first_weekly_off")
            Me.columnsecond_weekly_off = MyBase.Columns("second_weekly_off")
            Me.columnapplicable_month = MyBase.Columns("applicable_month")
            Me.columncategory_name = MyBase.Columns("category_name")
            Me.columnshift_grp_name = MyBase.Columns("shift_grp_name")
            Me.columnpattern_type = MyBase.Columns("pattern_type")
            Me.columnstart_date = MyBase.Columns("start_date")
            Me.columnend_date = MyBase.Columns("end_date")
            Me.columnon_days = MyBase.Columns("on_days")
            Me.columndays_status = MyBase.Columns("days_status")
            Me.columncountry = MyBase.Columns("country")
            Me.columnpin_code = MyBase.Columns("pin_code")
            Me.columnstd_code = MyBase.Columns("std_code")
            Me.columnstate = MyBase.Columns("state")
            Me.columncode = MyBase.Columns("code")
            Me.columnwebsite = MyBase.Columns("website")
            Me.columndeductvalue = MyBase.Columns("deductvalue")
            Me.columnrules = MyBase.Columns("rules")
            Me.columntimevalue = MyBase.Columns("timevalue")
            Me.columnshift_start = MyBase.Columns("shift_start")
            Me.columnshift_end = MyBase.Columns("shift_end")
            Me.columnbank_name = MyBase.Columns("bank_name")
            Me.columngrp_name = MyBase.Columns("grp_name")
            Me.columnamount = MyBase.Columns("amount")
            Me.columncalculation_base = MyBase.Columns("calculation_base")
            Me.columncalculation_style = MyBase.Columns("calculation_style")
            Me.columnapp_date = MyBase.Columns("app_date")
            Me.columnmax_amt = MyBase.Columns("max_amt")
            Me.columncalc_mode = MyBase.Columns("calc_mode")
            Me.columnded_type = MyBase.Columns("ded_type")
            Me.columnformula_txt = MyBase.Columns("formula_txt")
            Me.columnmin_salary = MyBase.Columns("min_salary")
            Me.columnmax_salary = MyBase.Columns("max_salary")
            Me.columnper_amt = MyBase.Columns("per_amt")
            Me.columnded_amt = MyBase.Columns("ded_amt")
            Me.columncalc_type = MyBase.Columns("calc_type")
            Me.columnbon_id = MyBase.Columns("bon_id")
            Me.columnbon_name = MyBase.Columns("bon_name")
            Me.columnmin_workdays = MyBase.Columns("min_workdays")
            Me.columnbon_calcmode = MyBase.Columns("bon_calcmode")
            Me.columnif_perc = MyBase.Columns("if_perc")
            Me.columnwages_bon = MyBase.Columns("wages_bon")
            Me.columnmax_bon_amnt = MyBase.Columns("max_bon_amnt")
            Me.columnot_id = MyBase.Columns("ot_id")
            Me.columnot_name = MyBase.Columns("ot_name")
            Me.columnpay_rate = MyBase.Columns("pay_rate")
            Me.columnmax_ot_alwd = MyBase.Columns("max_ot_alwd")
            Me.columnround_off = MyBase.Columns("round_off")
            Me.columnformula = MyBase.Columns("formula")
            Me.columnround_type = MyBase.Columns("round_type")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columndisp_name = New Global.System.Data.DataColumn("disp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndisp_name)
            Me.columnbranch_phoneno = New Global.System.Data.DataColumn("branch_phoneno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbranch_phoneno)
            Me.columnbranch_email = New Global.System.Data.DataColumn("branch_email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbranch_email)
            Me.columnbranch_mobileno = New Global.System.Data.DataColumn("branch_mobileno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbranch_mobileno)
            Me.columnaddress = New Global.System.Data.DataColumn("address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaddress)
            Me.columnremarks = New Global.System.Data.DataColumn("remarks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremarks)
            Me.columnapplicable_date = New Global.System.Data.DataColumn("applicable_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplicable_date)
            Me.columnfirst_weekly_off = New Global.System.Data.DataColumn("first_weekly_off", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfirst_weekly_off)
            Me.columnsecond_weekly_off = New Global.System.Data.DataColumn("second_weekly_off", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsecond_weekly_off)
            Me.columnapplicable_month = New Global.System.Data.DataColumn("applicable_month", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapplicable_month)
            Me.columncategory_name = New Global.System.Data.DataColumn("category_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncategory_name)
            Me.columnshift_grp_name = New Global.System.Data.DataColumn("shift_grp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshift_grp_name)
            Me.columnpattern_type = New Global.System.Data.DataColumn("pattern_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpattern_type)
            Me.columnstart_date = New Global.System.Data.DataColumn("start_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstart_date)
            Me.columnend_date = New Global.System.Data.DataColumn("end_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnend_date)
            Me.columnon_days = New Global.System.Data.DataColumn("on_days", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnon_days)
            Me.columndays_status = New Global.System.Data.DataColumn("days_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndays_status)
            Me.columncountry = New Global.System.Data.DataColumn("country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncountry)
            Me.columnpin_code = New Global.System.Data.DataColumn("pin_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpin_code)
            Me.columnstd_code = New Global.System.Data.DataColumn("std_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstd_code)
            Me.columnstate = New Global.System.Data.DataColumn("state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstate)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnwebsite = New Global.System.Data.DataColumn("website", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwebsite)
            Me.columndeductvalue = New Global.System.Data.DataColumn("deductvalue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeductvalue)
            Me.columnrules = New Global.System.Data.DataColumn("rules", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrules)
            Me.columntimevalue = New Global.System.Data.DataColumn("timevalue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntimevalue)
            Me.columnshift_start = New Global.System.Data.DataColumn("shift_start", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshift_start)
            Me.columnshift_end = New Global.System.Data.DataColumn("shift_end", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshift_end)
            Me.columnbank_name = New Global.System.Data.DataColumn("bank_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbank_name)
            Me.columngrp_name = New Global.System.Data.DataColumn("grp_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrp_name)
            Me.columnamount = New Global.System.Data.DataColumn("amount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnamount)
            Me.columncalculation_base = New Global.System.Data.DataColumn("calculation_base", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalculation_base)
            Me.columncalculation_style = New Global.System.Data.DataColumn("calculation_style", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalculation_style)
            Me.columnapp_date = New Global.System.Data.DataColumn("app_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnapp_date)
            Me.columnmax_amt = New Global.System.Data.DataColumn("max_amt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_amt)
            Me.columncalc_mode = New Global.System.Data.DataColumn("calc_mode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalc_mode)
            Me.columnded_type = New Global.System.Data.DataColumn("ded_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnded_type)
            Me.columnformula_txt = New Global.System.Data.DataColumn("formula_txt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformula_txt)
            Me.columnmin_salary = New Global.System.Data.DataColumn("min_salary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmin_salary)
            Me.columnmax_salary = New Global.System.Data.DataColumn("max_salary", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_salary)
            Me.columnper_amt = New Global.System.Data.DataColumn("per_amt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnper_amt)
            Me.columnded_amt = New Global.System.Data.DataColumn("ded_amt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnded_amt)
            Me.columncalc_type = New Global.System.Data.DataColumn("calc_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalc_type)
            Me.columnbon_id = New Global.System.Data.DataColumn("bon_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbon_id)
            Me.columnbon_name = New Global.System.Data.DataColumn("bon_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbon_name)
            Me.columnmin_workdays = New Global.System.Data.DataColumn("min_workdays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmin_workdays)
            Me.columnbon_calcmode = New Global.System.Data.DataColumn("bon_calcmode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbon_calcmode)
            Me.columnif_perc = New Global.System.Data.DataColumn("if_perc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnif_perc)
            Me.columnwages_bon = New Global.System.Data.DataColumn("wages_bon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwages_bon)
            Me.columnmax_bon_amnt = New Global.System.Data.DataColumn("max_bon_amnt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_bon_amnt)
            Me.columnot_id = New Global.System.Data.DataColumn("ot_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnot_id)
            Me.columnot_name = New Global.System.Data.DataColumn("ot_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnot_name)
            Me.columnpay_rate = New Global.System.Data.DataColumn("pay_rate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpay_rate)
            Me.columnmax_ot_alwd = New Global.System.Data.DataColumn("max_ot_alwd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_ot_alwd)
            Me.columnround_off = New Global.System.Data.DataColumn("round_off", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnround_off)
            Me.columnformula = New Global.System.Data.DataColumn("formula", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnformula)
            Me.columnround_type = New Global.System.Data.DataColumn("round_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnround_type)
            Me.columnid.ReadOnly = true
            Me.columnname.ReadOnly = true
            Me.columnname.MaxLength = 1
            Me.columndisp_name.ReadOnly = true
            Me.columndisp_name.MaxLength = 1
            Me.columnbranch_phoneno.ReadOnly = true
            Me.columnbranch_phoneno.MaxLength = 1
            Me.columnbranch_email.ReadOnly = true
            Me.columnbranch_email.MaxLength = 1
            Me.columnbranch_mobileno.ReadOnly = true
            Me.columnbranch_mobileno.MaxLength = 1
            Me.columnaddress.ReadOnly = true
            Me.columnaddress.MaxLength = 1
            Me.columnremarks.ReadOnly = true
            Me.columnremarks.MaxLength = 1
            Me.columnapplicable_date.ReadOnly = true
            Me.columnapplicable_date.MaxLength = 1
            Me.columnfirst_weekly_off.ReadOnly = true
            Me.columnfirst_weekly_off.MaxLength = 1
            Me.columnsecond_weekly_off.ReadOnly = true
            Me.columnsecond_weekly_off.MaxLength = 1
            Me.columnapplicable_month.ReadOnly = true
            Me.columnapplicable_month.MaxLength = 1
            Me.columncategory_name.ReadOnly = true
            Me.columncategory_name.MaxLength = 1
            Me.columnshift_grp_name.ReadOnly = true
            Me.columnshift_grp_name.MaxLength = 1
            Me.columnpattern_type.ReadOnly = true
            Me.columnpattern_type.MaxLength = 1
            Me.columnstart_date.ReadOnly = true
            Me.columnstart_date.MaxLength = 1
            Me.columnend_date.ReadOnly = true
            Me.columnend_date.MaxLength = 1
            Me.columnon_days.ReadOnly = true
            Me.columnon_days.MaxLength = 1
            Me.columndays_status.ReadOnly = true
            Me.columndays_status.MaxLength = 1
            Me.columncountry.ReadOnly = true
            Me.columncountry.MaxLength = 1
            Me.columnpin_code.ReadOnly = true
            Me.columnpin_code.MaxLength = 1
            Me.columnstd_code.ReadOnly = true
            Me.columnstd_code.MaxLength = 1
            Me.columnstate.ReadOnly = true
            Me.columnstate.MaxLength = 1
            Me.columncode.ReadOnly = true
            Me.columncode.MaxLength = 1
            Me.columnwebsite.ReadOnly = true
            Me.columnwebsite.MaxLength = 1
            Me.columndeductvalue.ReadOnly = true
            Me.columnrules.ReadOnly = true
            Me.columnrules.MaxLength = 1
            Me.columntimevalue.ReadOnly = true
            Me.columnshift_start.ReadOnly = true
            Me.columnshift_start.MaxLength = 1
            Me.columnshift_end.ReadOnly = true
            Me.columnshift_end.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewMasterRow() As MasterRow
            Return CType(Me.NewRow,MasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MasterRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MasterRowChangedEvent) Is Nothing) Then
                RaiseEvent MasterRowChanged(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MasterRowChangingEvent) Is Nothing) Then
                RaiseEvent MasterRowChanging(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MasterRowDeletedEvent) Is Nothing) Then
                RaiseEvent MasterRowDeleted(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MasterRowDeletingEvent) Is Nothing) Then
                RaiseEvent MasterRowDeleting(Me, New MasterRowChangeEvent(CType(e.Row,MasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveMasterRow(ByVal row As MasterRow)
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
            attribute2.FixedValue = "MasterDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TimeLoss_DailyDataTable
        Inherits Global.System.Data.TypedTableBase(Of TimeLoss_DailyRow)
        
        Private columnemployee_code As Global.System.Data.DataColumn
        
        Private columnemployee_name As Global.System.Data.DataColumn
        
        Private columnBranch As Global.System.Data.DataColumn
        
        Private columnDepartment As Global.System.Data.DataColumn
        
        Private columnDesignation As Global.System.Data.DataColumn
        
        Private columnMachine_No As Global.System.Data.DataColumn
        
        Private columnCompany_Name As Global.System.Data.DataColumn
        
        Private columncard_no As Global.System.Data.DataColumn
        
        Private columntotal_loss As Global.System.Data.DataColumn
        
        Private columnExcessHour As Global.System.Data.DataColumn
        
        Private columnEarly_hour As Global.System.Data.DataColumn
        
        Private columnOverStay As Global.System.Data.DataColumn
        
        Private columnday_status As Global.System.Data.DataColumn
        
        Private columndisp_name As Global.System.Data.DataColumn
        
        Private columnshift_start As Global.System.Data.DataColumn
        
        Private columnshift_end As Global.System.Data.DataColumn
        
        Private columnAtt_Month As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TimeLoss_Daily"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property employee_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property employee_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TimeLoss_DailyRowChanging As TimeLoss_DailyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TimeLoss_DailyRowChanged As TimeLoss_DailyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TimeLoss_DailyRowDeleting As TimeLoss_DailyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TimeLoss_DailyRowDeleted As TimeLoss_DailyRowChangeEventHandler
        
    End Class
    
End Class
