<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MyReport_New"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Private tableEmp_Earning As Emp_EarningDataTable
    
    Private tableEmp_Deduction As Emp_DeductionDataTable
    
    Private tableEmp_Att_Summary As Emp_Att_SummaryDataTable
    
    Private tableEmp_Info_PaySlip As Emp_Info_PaySlipDataTable
    
    Private tableSalary_Report As Salary_ReportDataTable
    
    Private tableCompany_Image As Company_ImageDataTable
    
    Private tableShift_Schedule As Shift_ScheduleDataTable
    
    Private tableEmp_Leave As Emp_LeaveDataTable
    
    Private tableMaster As MasterDataTable
    
    Private tableTimeLoss_Daily As TimeLoss_DailyDataTable
    
    Private tableTemplate As TemplateDataTable
    
    Private tableEmp_Leave_Detail As Emp_Leave_DetailDataTable
    
    Private tableDt_Summery As Dt_SummeryDataTable
    
    Private tableDt_Late_Overstay As Dt_Late_OverstayDataTable
    
    Private tableDt_Percentage As Dt_PercentageDataTable
    
    Private tableCommand As CommandDataTable
    
    Private tableDaily_Attendance As Daily_AttendanceDataTable
    
    Private tablePresent_Absent As Present_AbsentDataTable
    
    Private tableDt_LoanAdvance As Dt_LoanAdvanceDataTable
    
    Private tableDt_Bank_Master As Dt_Bank_MasterDataTable
    
    Private tableDt_Pf_Report As Dt_Pf_ReportDataTable
    
    Private tableEmp_Earning1 As Emp_Earning1DataTable
    
    Private tableDtTemperature As DtTemperatureDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Emp_Earning")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_EarningDataTable(ds.Tables("Emp_Earning")))
            End If
            If (Not (ds.Tables("Emp_Deduction")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_DeductionDataTable(ds.Tables("Emp_Deduction")))
            End If
            If (Not (ds.Tables("Emp_Att_Summary")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Att_SummaryDataTable(ds.Tables("Emp_Att_Summary")))
            End If
            If (Not (ds.Tables("Emp_Info_PaySlip")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Info_PaySlipDataTable(ds.Tables("Emp_Info_PaySlip")))
            End If
            If (Not (ds.Tables("Salary_Report")) Is Nothing) Then
                MyBase.Tables.Add(New Salary_ReportDataTable(ds.Tables("Salary_Report")))
            End If
            If (Not (ds.Tables("Company_Image")) Is Nothing) Then
                MyBase.Tables.Add(New Company_ImageDataTable(ds.Tables("Company_Image")))
            End If
            If (Not (ds.Tables("Shift_Schedule")) Is Nothing) Then
                MyBase.Tables.Add(New Shift_ScheduleDataTable(ds.Tables("Shift_Schedule")))
            End If
            If (Not (ds.Tables("Emp_Leave")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_LeaveDataTable(ds.Tables("Emp_Leave")))
            End If
            If (Not (ds.Tables("Master")) Is Nothing) Then
                MyBase.Tables.Add(New MasterDataTable(ds.Tables("Master")))
            End If
            If (Not (ds.Tables("TimeLoss_Daily")) Is Nothing) Then
                MyBase.Tables.Add(New TimeLoss_DailyDataTable(ds.Tables("TimeLoss_Daily")))
            End If
            If (Not (ds.Tables("Template")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateDataTable(ds.Tables("Template")))
            End If
            If (Not (ds.Tables("Emp_Leave_Detail")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Leave_DetailDataTable(ds.Tables("Emp_Leave_Detail")))
            End If
            If (Not (ds.Tables("Dt_Summery")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_SummeryDataTable(ds.Tables("Dt_Summery")))
            End If
            If (Not (ds.Tables("Dt_Late_Overstay")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_Late_OverstayDataTable(ds.Tables("Dt_Late_Overstay")))
            End If
            If (Not (ds.Tables("Dt_Percentage")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_PercentageDataTable(ds.Tables("Dt_Percentage")))
            End If
            If (Not (ds.Tables("Command")) Is Nothing) Then
                MyBase.Tables.Add(New CommandDataTable(ds.Tables("Command")))
            End If
            If (Not (ds.Tables("Daily_Attendance")) Is Nothing) Then
                MyBase.Tables.Add(New Daily_AttendanceDataTable(ds.Tables("Daily_Attendance")))
            End If
            If (Not (ds.Tables("Present_Absent")) Is Nothing) Then
                MyBase.Tables.Add(New Present_AbsentDataTable(ds.Tables("Present_Absent")))
            End If
            If (Not (ds.Tables("Dt_LoanAdvance")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_LoanAdvanceDataTable(ds.Tables("Dt_LoanAdvance")))
            End If
            If (Not (ds.Tables("Dt_Bank_Master")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_Bank_MasterDataTable(ds.Tables("Dt_Bank_Master")))
            End If
            If (Not (ds.Tables("Dt_Pf_Report")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_Pf_ReportDataTable(ds.Tables("Dt_Pf_Report")))
            End If
            If (Not (ds.Tables("Emp_Earning1")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Earning1DataTable(ds.Tables("Emp_Earning1")))
            End If
            If (Not (ds.Tables("DtTemperature")) Is Nothing) Then
                MyBase.Tables.Add(New DtTemperatureDataTable(ds.Tables("DtTemperature")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Earning() As Emp_EarningDataTable
        Get
            Return Me.tableEmp_Earning
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Deduction() As Emp_DeductionDataTable
        Get
            Return Me.tableEmp_Deduction
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Att_Summary() As Emp_Att_SummaryDataTable
        Get
            Return Me.tableEmp_Att_Summary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Info_PaySlip() As Emp_Info_PaySlipDataTable
        Get
            Return Me.tableEmp_Info_PaySlip
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Salary_Report() As Salary_ReportDataTable
        Get
            Return Me.tableSalary_Report
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Company_Image() As Company_ImageDataTable
        Get
            Return Me.tableCompany_Image
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Shift_Schedule() As Shift_ScheduleDataTable
        Get
            Return Me.tableShift_Schedule
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Leave() As Emp_LeaveDataTable
        Get
            Return Me.tableEmp_Leave
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Master() As MasterDataTable
        Get
            Return Me.tableMaster
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TimeLoss_Daily() As TimeLoss_DailyDataTable
        Get
            Return Me.tableTimeLoss_Daily
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Template() As TemplateDataTable
        Get
            Return Me.tableTemplate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Leave_Detail() As Emp_Leave_DetailDataTable
        Get
            Return Me.tableEmp_Leave_Detail
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dt_Summery() As Dt_SummeryDataTable
        Get
            Return Me.tableDt_Summery
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dt_Late_Overstay() As Dt_Late_OverstayDataTable
        Get
            Return Me.tableDt_Late_Overstay
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dt_Percentage() As Dt_PercentageDataTable
        Get
            Return Me.tableDt_Percentage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Command() As CommandDataTable
        Get
            Return Me.tableCommand
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Daily_Attendance() As Daily_AttendanceDataTable
        Get
            Return Me.tableDaily_Attendance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Present_Absent() As Present_AbsentDataTable
        Get
            Return Me.tablePresent_Absent
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dt_LoanAdvance() As Dt_LoanAdvanceDataTable
        Get
            Return Me.tableDt_LoanAdvance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dt_Bank_Master() As Dt_Bank_MasterDataTable
        Get
            Return Me.tableDt_Bank_Master
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Dt_Pf_Report() As Dt_Pf_ReportDataTable
        Get
            Return Me.tableDt_Pf_Report
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Emp_Earning1() As Emp_Earning1DataTable
        Get
            Return Me.tableEmp_Earning1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DtTemperature() As DtTemperatureDataTable
        Get
            Return Me.tableDtTemperature
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As MyReport_New = CType(MyBase.Clone,MyReport_New)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Emp_Earning")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_EarningDataTable(ds.Tables("Emp_Earning")))
            End If
            If (Not (ds.Tables("Emp_Deduction")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_DeductionDataTable(ds.Tables("Emp_Deduction")))
            End If
            If (Not (ds.Tables("Emp_Att_Summary")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Att_SummaryDataTable(ds.Tables("Emp_Att_Summary")))
            End If
            If (Not (ds.Tables("Emp_Info_PaySlip")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Info_PaySlipDataTable(ds.Tables("Emp_Info_PaySlip")))
            End If
            If (Not (ds.Tables("Salary_Report")) Is Nothing) Then
                MyBase.Tables.Add(New Salary_ReportDataTable(ds.Tables("Salary_Report")))
            End If
            If (Not (ds.Tables("Company_Image")) Is Nothing) Then
                MyBase.Tables.Add(New Company_ImageDataTable(ds.Tables("Company_Image")))
            End If
            If (Not (ds.Tables("Shift_Schedule")) Is Nothing) Then
                MyBase.Tables.Add(New Shift_ScheduleDataTable(ds.Tables("Shift_Schedule")))
            End If
            If (Not (ds.Tables("Emp_Leave")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_LeaveDataTable(ds.Tables("Emp_Leave")))
            End If
            If (Not (ds.Tables("Master")) Is Nothing) Then
                MyBase.Tables.Add(New MasterDataTable(ds.Tables("Master")))
            End If
            If (Not (ds.Tables("TimeLoss_Daily")) Is Nothing) Then
                MyBase.Tables.Add(New TimeLoss_DailyDataTable(ds.Tables("TimeLoss_Daily")))
            End If
            If (Not (ds.Tables("Template")) Is Nothing) Then
                MyBase.Tables.Add(New TemplateDataTable(ds.Tables("Template")))
            End If
            If (Not (ds.Tables("Emp_Leave_Detail")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Leave_DetailDataTable(ds.Tables("Emp_Leave_Detail")))
            End If
            If (Not (ds.Tables("Dt_Summery")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_SummeryDataTable(ds.Tables("Dt_Summery")))
            End If
            If (Not (ds.Tables("Dt_Late_Overstay")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_Late_OverstayDataTable(ds.Tables("Dt_Late_Overstay")))
            End If
            If (Not (ds.Tables("Dt_Percentage")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_PercentageDataTable(ds.Tables("Dt_Percentage")))
            End If
            If (Not (ds.Tables("Command")) Is Nothing) Then
                MyBase.Tables.Add(New CommandDataTable(ds.Tables("Command")))
            End If
            If (Not (ds.Tables("Daily_Attendance")) Is Nothing) Then
                MyBase.Tables.Add(New Daily_AttendanceDataTable(ds.Tables("Daily_Attendance")))
            End If
            If (Not (ds.Tables("Present_Absent")) Is Nothing) Then
                MyBase.Tables.Add(New Present_AbsentDataTable(ds.Tables("Present_Absent")))
            End If
            If (Not (ds.Tables("Dt_LoanAdvance")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_LoanAdvanceDataTable(ds.Tables("Dt_LoanAdvance")))
            End If
            If (Not (ds.Tables("Dt_Bank_Master")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_Bank_MasterDataTable(ds.Tables("Dt_Bank_Master")))
            End If
            If (Not (ds.Tables("Dt_Pf_Report")) Is Nothing) Then
                MyBase.Tables.Add(New Dt_Pf_ReportDataTable(ds.Tables("Dt_Pf_Report")))
            End If
            If (Not (ds.Tables("Emp_Earning1")) Is Nothing) Then
                MyBase.Tables.Add(New Emp_Earning1DataTable(ds.Tables("Emp_Earning1")))
            End If
            If (Not (ds.Tables("DtTemperature")) Is Nothing) Then
                MyBase.Tables.Add(New DtTemperatureDataTable(ds.Tables("DtTemperature")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
