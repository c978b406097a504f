' The parts of the typed DataSet MyReport_New that its pieces (MyReport_New*.Designer.vb) call and
' don't hold: the DataSet's InitClass, InitVars and SchemaChanged, each table's missing fields,
' constructors, column properties, InitVars and InitClass, the row classes and row constructors
' that are missing, and the row-change delegates and event classes.
Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Builds the DataSet from scratch. It first sets its own name and serialization and constraint
    ''' settings, then creates each typed table with its parameterless constructor, stores it in its
    ''' field and adds it to Tables. Tables are added in the order written, so Tables(0) is
    ''' Emp_Earning, Tables(4) Salary_Report, Tables(8) Master, Tables(15) Command and Tables(22)
    ''' DtTemperature, 23 tables in all. Inserting a table in the middle shifts every later index.
    ''' </summary>
    Private Sub InitClass()
        ' DataSetName becomes the root element name when the DataSet is written as XML. XML
        ' written earlier with another name no longer lines up with this one.
        Me.DataSetName = "MyReport_New"
        ' An empty Prefix means the DataSet's XML namespace is written without a prefix.
        Me.Prefix = ""
        ' With constraints on, every change is checked against the unique and foreign-key
        ' constraints the tables carry, and a violating change throws instead of being kept.
        ' Setting this to True later while violating rows are present also throws.
        Me.EnforceConstraints = true
        ' IncludeSchema makes a serialized copy of the DataSet carry its full schema along with
        ' the data, so deserializing rebuilds the same tables and columns.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The field and the Tables entry must be the same object. The constructor names the table
        ' "Emp_Earning", the name InitVars later uses to find it again.
        Me.tableEmp_Earning = New Emp_EarningDataTable()
        ' Tables.Add throws DuplicateNameException if a table with the same name is already
        ' present, so each table type is added only once.
        MyBase.Tables.Add(Me.tableEmp_Earning)
        Me.tableEmp_Deduction = New Emp_DeductionDataTable()
        MyBase.Tables.Add(Me.tableEmp_Deduction)
        Me.tableEmp_Att_Summary = New Emp_Att_SummaryDataTable()
        MyBase.Tables.Add(Me.tableEmp_Att_Summary)
        ' Emp_Info_PaySlip lands at index 3. Its parameterless constructor, shown below, has
        ' already run InitClass between BeginInit and EndInit, so the table arrives with its
        ' columns.
        Me.tableEmp_Info_PaySlip = New Emp_Info_PaySlipDataTable()
        MyBase.Tables.Add(Me.tableEmp_Info_PaySlip)
        ' Salary_Report's constructor sets the name "Salary_Report" before InitClass runs, so the
        ' name is in place when the table joins Tables.
        Me.tableSalary_Report = New Salary_ReportDataTable()
        MyBase.Tables.Add(Me.tableSalary_Report)
        Me.tableCompany_Image = New Company_ImageDataTable()
        MyBase.Tables.Add(Me.tableCompany_Image)
        Me.tableShift_Schedule = New Shift_ScheduleDataTable()
        MyBase.Tables.Add(Me.tableShift_Schedule)
        Me.tableEmp_Leave = New Emp_LeaveDataTable()
        MyBase.Tables.Add(Me.tableEmp_Leave)
        ' Master is created the same way. Its many column fields are assigned by its InitClass or
        ' InitVars, not here.
        Me.tableMaster = New MasterDataTable()
        MyBase.Tables.Add(Me.tableMaster)
        Me.tableTimeLoss_Daily = New TimeLoss_DailyDataTable()
        MyBase.Tables.Add(Me.tableTimeLoss_Daily)
        Me.tableTemplate = New TemplateDataTable()
        MyBase.Tables.Add(Me.tableTemplate)
        Me.tableEmp_Leave_Detail = New Emp_Leave_DetailDataTable()
        MyBase.Tables.Add(Me.tableEmp_Leave_Detail)
        Me.tableDt_Summery = New Dt_SummeryDataTable()
        MyBase.Tables.Add(Me.tableDt_Summery)
        Me.tableDt_Late_Overstay = New Dt_Late_OverstayDataTable()
        MyBase.Tables.Add(Me.tableDt_Late_Overstay)
        Me.tableDt_Percentage = New Dt_PercentageDataTable()
        MyBase.Tables.Add(Me.tableDt_Percentage)
        ' The Command table's InitClass, further down, gives it seventeen columns from VALUE to
        ' LEAVENAME before it is added at index 15.
        Me.tableCommand = New CommandDataTable()
        MyBase.Tables.Add(Me.tableCommand)
        Me.tableDaily_Attendance = New Daily_AttendanceDataTable()
        MyBase.Tables.Add(Me.tableDaily_Attendance)
        Me.tablePresent_Absent = New Present_AbsentDataTable()
        MyBase.Tables.Add(Me.tablePresent_Absent)
        Me.tableDt_LoanAdvance = New Dt_LoanAdvanceDataTable()
        MyBase.Tables.Add(Me.tableDt_LoanAdvance)
        Me.tableDt_Bank_Master = New Dt_Bank_MasterDataTable()
        MyBase.Tables.Add(Me.tableDt_Bank_Master)
        Me.tableDt_Pf_Report = New Dt_Pf_ReportDataTable()
        MyBase.Tables.Add(Me.tableDt_Pf_Report)
        Me.tableEmp_Earning1 = New Emp_Earning1DataTable()
        MyBase.Tables.Add(Me.tableEmp_Earning1)
        ' DtTemperature is the last table added. A new table type needs a block after this one
        ' plus a matching block in InitVars, or its field is never refreshed by InitVars.
        Me.tableDtTemperature = New DtTemperatureDataTable()
        MyBase.Tables.Add(Me.tableDtTemperature)
    End Sub

    ''' <summary>
    ''' Re-reads each table field from Tables by name, for use after the collection has changed.
    ''' With initTable True, each table that is found also rebinds its own column fields through its
    ''' InitVars. With False, only the DataSet's table fields are refreshed and column fields keep
    ''' what they held. A name missing from Tables makes the indexer return Nothing, so the field
    ''' becomes Nothing and the inner check skips that table.
    ''' </summary>
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' CType throws InvalidCastException if a table named "Emp_Earning" is present but is a
        ' plain DataTable rather than an Emp_EarningDataTable. The lookup only finds the typed
        ' table when InitClass or a typed constructor created it.
        Me.tableEmp_Earning = CType(MyBase.Tables("Emp_Earning"),Emp_EarningDataTable)
        ' Example: after Emp_Earning has been removed from Tables, the lookup above gives Nothing
        ' and the field is cleared. Even with initTable True, the inner test then skips the call,
        ' so no NullReferenceException occurs.
        If (initTable = true) Then
            If (Not (Me.tableEmp_Earning) Is Nothing) Then
                ' The table's InitVars finds its columns by stored name, for example "Employee
                ' Name" with a space. A column renamed in the schema leaves its field Nothing.
                Me.tableEmp_Earning.InitVars
            End If
        End If
        Me.tableEmp_Deduction = CType(MyBase.Tables("Emp_Deduction"),Emp_DeductionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmp_Deduction) Is Nothing) Then
                Me.tableEmp_Deduction.InitVars
            End If
        End If
        Me.tableEmp_Att_Summary = CType(MyBase.Tables("Emp_Att_Summary"),Emp_Att_SummaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmp_Att_Summary) Is Nothing) Then
                Me.tableEmp_Att_Summary.InitVars
            End If
        End If
        ' Emp_Info_PaySlip is looked up by exactly the name its constructor sets. The string here
        ' and that TableName must change together.
        Me.tableEmp_Info_PaySlip = CType(MyBase.Tables("Emp_Info_PaySlip"),Emp_Info_PaySlipDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmp_Info_PaySlip) Is Nothing) Then
                Me.tableEmp_Info_PaySlip.InitVars
            End If
        End If
        ' Each block follows the same three steps: look up by name, cast to the typed table, then
        ' rebind columns only when asked and the table exists. The blocks are independent, so
        ' their order does not affect the result.
        Me.tableSalary_Report = CType(MyBase.Tables("Salary_Report"),Salary_ReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSalary_Report) Is Nothing) Then
                Me.tableSalary_Report.InitVars
            End If
        End If
        Me.tableCompany_Image = CType(MyBase.Tables("Company_Image"),Company_ImageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCompany_Image) Is Nothing) Then
                Me.tableCompany_Image.InitVars
            End If
        End If
        Me.tableShift_Schedule = CType(MyBase.Tables("Shift_Schedule"),Shift_ScheduleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableShift_Schedule) Is Nothing) Then
                Me.tableShift_Schedule.InitVars
            End If
        End If
        Me.tableEmp_Leave = CType(MyBase.Tables("Emp_Leave"),Emp_LeaveDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmp_Leave) Is Nothing) Then
                Me.tableEmp_Leave.InitVars
            End If
        End If
        ' "Master" must match the TableName set in MasterDataTable's constructor character for
        ' character. A mismatch silently yields Nothing rather than an error.
        Me.tableMaster = CType(MyBase.Tables("Master"),MasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMaster) Is Nothing) Then
                Me.tableMaster.InitVars
            End If
        End If
        Me.tableTimeLoss_Daily = CType(MyBase.Tables("TimeLoss_Daily"),TimeLoss_DailyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTimeLoss_Daily) Is Nothing) Then
                Me.tableTimeLoss_Daily.InitVars
            End If
        End If
        Me.tableTemplate = CType(MyBase.Tables("Template"),TemplateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTemplate) Is Nothing) Then
                Me.tableTemplate.InitVars
            End If
        End If
        Me.tableEmp_Leave_Detail = CType(MyBase.Tables("Emp_Leave_Detail"),Emp_Leave_DetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmp_Leave_Detail) Is Nothing) Then
                Me.tableEmp_Leave_Detail.InitVars
            End If
        End If
        ' The string must match the table's name exactly, spelling included. Changing it here
        ' alone makes the lookup return Nothing and leaves tableDt_Summery empty.
        Me.tableDt_Summery = CType(MyBase.Tables("Dt_Summery"),Dt_SummeryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDt_Summery) Is Nothing) Then
                Me.tableDt_Summery.InitVars
            End If
        End If
        Me.tableDt_Late_Overstay = CType(MyBase.Tables("Dt_Late_Overstay"),Dt_Late_OverstayDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDt_Late_Overstay) Is Nothing) Then
                Me.tableDt_Late_Overstay.InitVars
            End If
        End If
        Me.tableDt_Percentage = CType(MyBase.Tables("Dt_Percentage"),Dt_PercentageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDt_Percentage) Is Nothing) Then
                Me.tableDt_Percentage.InitVars
            End If
        End If
        ' Command is found by name like the rest, even though its InitClass builds its columns in
        ' a fixed order. Index-based access elsewhere is not what this method relies on.
        Me.tableCommand = CType(MyBase.Tables("Command"),CommandDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommand) Is Nothing) Then
                Me.tableCommand.InitVars
            End If
        End If
        Me.tableDaily_Attendance = CType(MyBase.Tables("Daily_Attendance"),Daily_AttendanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDaily_Attendance) Is Nothing) Then
                Me.tableDaily_Attendance.InitVars
            End If
        End If
        Me.tablePresent_Absent = CType(MyBase.Tables("Present_Absent"),Present_AbsentDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePresent_Absent) Is Nothing) Then
                Me.tablePresent_Absent.InitVars
            End If
        End If
        Me.tableDt_LoanAdvance = CType(MyBase.Tables("Dt_LoanAdvance"),Dt_LoanAdvanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDt_LoanAdvance) Is Nothing) Then
                Me.tableDt_LoanAdvance.InitVars
            End If
        End If
        Me.tableDt_Bank_Master = CType(MyBase.Tables("Dt_Bank_Master"),Dt_Bank_MasterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDt_Bank_Master) Is Nothing) Then
                Me.tableDt_Bank_Master.InitVars
            End If
        End If
        Me.tableDt_Pf_Report = CType(MyBase.Tables("Dt_Pf_Report"),Dt_Pf_ReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDt_Pf_Report) Is Nothing) Then
                Me.tableDt_Pf_Report.InitVars
            End If
        End If
        Me.tableEmp_Earning1 = CType(MyBase.Tables("Emp_Earning1"),Emp_Earning1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableEmp_Earning1) Is Nothing) Then
                Me.tableEmp_Earning1.InitVars
            End If
        End If
        ' Last lookup, matching the last table added in InitClass. Keep the two lists in step when
        ' tables are added or removed.
        Me.tableDtTemperature = CType(MyBase.Tables("DtTemperature"),DtTemperatureDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDtTemperature) Is Nothing) Then
                Me.tableDtTemperature.InitVars
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles a collection-change notification about the DataSet's tables. Only a Remove action
    ''' leads to any work, and Add and Refresh actions fall through untouched. The call below uses
    ''' the parameterless InitVars overload, not the Boolean one above.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Example: removing Salary_Report from Tables arrives here with Action Remove, and
        ' InitVars runs so the cached table fields are looked up again.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    ''' <summary>
    ''' Handler type for Emp_Earning row events. e carries the row already typed as Emp_EarningRow
    ''' together with its DataRowAction, so handlers need no cast from DataRow.
    ''' </summary>
    Public Delegate Sub Emp_EarningRowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_EarningRowChangeEvent)

    ''' <summary>
    ''' Same shape for Emp_Deduction. The delegate is nested in MyReport_New, so code outside the
    ''' class names it MyReport_New.Emp_DeductionRowChangeEventHandler.
    ''' </summary>
    Public Delegate Sub Emp_DeductionRowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_DeductionRowChangeEvent)

    Public Delegate Sub Emp_Att_SummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_Att_SummaryRowChangeEvent)

    Public Delegate Sub Emp_Info_PaySlipRowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_Info_PaySlipRowChangeEvent)

    ''' <summary>
    ''' The four Salary_Report events declared in Salary_ReportDataTable use this type. A handler
    ''' must take an Object sender and a Salary_ReportRowChangeEvent.
    ''' </summary>
    Public Delegate Sub Salary_ReportRowChangeEventHandler(ByVal sender As Object, ByVal e As Salary_ReportRowChangeEvent)

    Public Delegate Sub Company_ImageRowChangeEventHandler(ByVal sender As Object, ByVal e As Company_ImageRowChangeEvent)

    Public Delegate Sub Shift_ScheduleRowChangeEventHandler(ByVal sender As Object, ByVal e As Shift_ScheduleRowChangeEvent)

    Public Delegate Sub Emp_LeaveRowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_LeaveRowChangeEvent)

    ''' <summary>
    ''' MasterDataTable's four row events use this delegate, and its handlers receive a typed
    ''' MasterRow through e.Row.
    ''' </summary>
    Public Delegate Sub MasterRowChangeEventHandler(ByVal sender As Object, ByVal e As MasterRowChangeEvent)

    Public Delegate Sub TimeLoss_DailyRowChangeEventHandler(ByVal sender As Object, ByVal e As TimeLoss_DailyRowChangeEvent)

    Public Delegate Sub TemplateRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateRowChangeEvent)

    Public Delegate Sub Emp_Leave_DetailRowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_Leave_DetailRowChangeEvent)

    Public Delegate Sub Dt_SummeryRowChangeEventHandler(ByVal sender As Object, ByVal e As Dt_SummeryRowChangeEvent)

    Public Delegate Sub Dt_Late_OverstayRowChangeEventHandler(ByVal sender As Object, ByVal e As Dt_Late_OverstayRowChangeEvent)

    ''' <summary>
    ''' Dt_PercentageDataTable's four events use this delegate, so handlers get a Dt_PercentageRow
    ''' and the action through e.
    ''' </summary>
    Public Delegate Sub Dt_PercentageRowChangeEventHandler(ByVal sender As Object, ByVal e As Dt_PercentageRowChangeEvent)

    Public Delegate Sub CommandRowChangeEventHandler(ByVal sender As Object, ByVal e As CommandRowChangeEvent)

    ''' <summary>
    ''' Daily_AttendanceDataTable's Changing, Changed, Deleting and Deleted events use this delegate
    ''' type.
    ''' </summary>
    Public Delegate Sub Daily_AttendanceRowChangeEventHandler(ByVal sender As Object, ByVal e As Daily_AttendanceRowChangeEvent)

    Public Delegate Sub Present_AbsentRowChangeEventHandler(ByVal sender As Object, ByVal e As Present_AbsentRowChangeEvent)

    Public Delegate Sub Dt_LoanAdvanceRowChangeEventHandler(ByVal sender As Object, ByVal e As Dt_LoanAdvanceRowChangeEvent)

    Public Delegate Sub Dt_Bank_MasterRowChangeEventHandler(ByVal sender As Object, ByVal e As Dt_Bank_MasterRowChangeEvent)

    Public Delegate Sub Dt_Pf_ReportRowChangeEventHandler(ByVal sender As Object, ByVal e As Dt_Pf_ReportRowChangeEvent)

    Public Delegate Sub Emp_Earning1RowChangeEventHandler(ByVal sender As Object, ByVal e As Emp_Earning1RowChangeEvent)

    ''' <summary>
    ''' Last of the delegates. Each typed table has exactly one, and each pairs with the
    ''' RowChangeEvent class of the same prefix at the end of the file.
    ''' </summary>
    Public Delegate Sub DtTemperatureRowChangeEventHandler(ByVal sender As Object, ByVal e As DtTemperatureRowChangeEvent)

    Partial Public Class Emp_EarningDataTable
        Inherits Global.System.Data.TypedTableBase(Of Emp_EarningRow)

        ''' <summary>
        ''' Used by the DataSet's InitClass. The name is set first, then InitClass builds the
        ''' columns between BeginInit and EndInit, which mark the column setup as one initialization
        ''' phase.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Emp_Earning"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Creates a table shaped like an existing one. It always takes over the name, prefix and
        ''' minimum capacity, but copies CaseSensitive, Locale and Namespace only where the source
        ''' differs from its DataSet, so otherwise the new table keeps following its own DataSet. It
        ''' adds no columns. The source must belong to a DataSet, because table.DataSet is read
        ''' directly and throws NullReferenceException when it is Nothing.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Example: if the DataSet is case-insensitive and the source table is CaseSensitive
            ' True, the True is copied. If both are False, nothing is set.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by ToString, which gives the culture name. "en-US" against
            ' "en-US" sets nothing, while "en-GB" against "en-US" copies the source's culture.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' Namespace is copied only when it differs from the source DataSet's namespace.
            ' Otherwise the new table takes its namespace from whatever DataSet it joins.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without any comparison. MinimumCapacity only
            ' presizes row storage and does not limit how many rows the table can hold.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' Each column property returns the cached field unchanged. It is Nothing until InitClass
        ''' created the column or InitVars found it by name.
        ''' </summary>
        Public ReadOnly Property month_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth_date
            End Get
        End Property

        Public ReadOnly Property employee_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_id
            End Get
        End Property

        Public ReadOnly Property alw_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalw_id
            End Get
        End Property

        Public ReadOnly Property alw_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalw_name
            End Get
        End Property

        Public ReadOnly Property rateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrate
            End Get
        End Property

        Public ReadOnly Property paidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpaid
            End Get
        End Property

        ''' <summary>
        ''' The column behind this property is named "Employee Name", with a space, as InitVars
        ''' shows. Code that indexes a row by string must use that spaced name, not the property
        ''' name.
        ''' </summary>
        Public ReadOnly Property Employee_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee_Name
            End Get
        End Property

        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        ''' <summary>
        ''' Rebinds the ten column fields by name, for a table whose columns were built elsewhere,
        ''' for example from a serialized schema. It also fills Department and Designation, which
        ''' have no properties in this part. A name absent from Columns gives Nothing, not an
        ''' exception.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnmonth_date = MyBase.Columns("month_date")
            Me.columnemployee_id = MyBase.Columns("employee_id")
            Me.columnalw_id = MyBase.Columns("alw_id")
            Me.columnalw_name = MyBase.Columns("alw_name")
            Me.columnrate = MyBase.Columns("rate")
            Me.columnpaid = MyBase.Columns("paid")
            ' Spaced column name. A field bound from a name that does not match stays Nothing, and
            ' the first use of its property then fails.
            Me.columnEmployee_Name = MyBase.Columns("Employee Name")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnDesignation = MyBase.Columns("Designation")
        End Sub
    End Class

    Partial Public Class Emp_DeductionRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Caches the owning table already cast to its typed class, so typed accessors avoid a cast
        ''' on every call.
        ''' </summary>
        Private tableEmp_Deduction As Emp_DeductionDataTable

        ''' <summary>
        ''' Rows are created by the table through a DataRowBuilder. The constructor is Friend, so
        ''' outside code cannot call New on a row. MyBase.New(rb) attaches the row to its table,
        ''' which is what makes Me.Table usable on the next line.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' CType throws InvalidCastException if the builder belongs to a table that is not an
            ' Emp_DeductionDataTable.
            Me.tableEmp_Deduction = CType(Me.Table,Emp_DeductionDataTable)
        End Sub
    End Class

    Partial Public Class Emp_Att_SummaryDataTable
        Inherits Global.System.Data.TypedTableBase(Of Emp_Att_SummaryRow)

        ''' <summary>
        ''' Counterpart of InitClass below, using the same five names. If a name changes in
        ''' InitClass it must change here too, or the field ends up Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnmonth_date = MyBase.Columns("month_date")
            Me.columnemployee_id = MyBase.Columns("employee_id")
            Me.columndays = MyBase.Columns("days")
            Me.columnday_status = MyBase.Columns("day_status")
            Me.columnsno = MyBase.Columns("sno")
        End Sub

        ''' <summary>
        ''' Creates the five columns in ordinal order 0 to 4: month_date as Date, employee_id and
        ''' sno as Integer, days as Decimal and day_status as String. The Nothing third argument
        ''' means no expression, so each column stores values rather than computing them.
        ''' MappingType.Element writes each value as a child element in XML. No key or AllowDBNull
        ''' settings are made, so every column accepts DBNull by default.
        ''' </summary>
        Private Sub InitClass()
            Me.columnmonth_date = New Global.System.Data.DataColumn("month_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth_date)
            Me.columnemployee_id = New Global.System.Data.DataColumn("employee_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_id)
            ' Decimal keeps fractional counts such as 1.5 exactly, without binary rounding.
            Me.columndays = New Global.System.Data.DataColumn("days", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndays)
            Me.columnday_status = New Global.System.Data.DataColumn("day_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnday_status)
            ' sno is added last, at ordinal 4, so row.ItemArray lists it fifth. Reordering these
            ' Add calls changes every ordinal after the moved column.
            Me.columnsno = New Global.System.Data.DataColumn("sno", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsno)
        End Sub
    End Class

    Partial Public Class Emp_Att_SummaryRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning table, set once in the constructor below.
        ''' </summary>
        Private tableEmp_Att_Summary As Emp_Att_SummaryDataTable

        ''' <summary>
        ''' Same construction as the other typed rows. The cast succeeds only for rows built by an
        ''' Emp_Att_SummaryDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmp_Att_Summary = CType(Me.Table,Emp_Att_SummaryDataTable)
        End Sub
    End Class

    Partial Public Class Emp_Info_PaySlipDataTable
        Inherits Global.System.Data.TypedTableBase(Of Emp_Info_PaySlipRow)

        ''' <summary>
        ''' Backing fields for the Emp_Info_PaySlip columns. Each is filled when the columns are
        ''' created or bound, and the properties below hand them out.
        ''' </summary>
        Private columnemployee_id As Global.System.Data.DataColumn

        Private columnEmployee_Code As Global.System.Data.DataColumn

        Private columnCard_No As Global.System.Data.DataColumn

        Private columnEmployee_Name As Global.System.Data.DataColumn

        Private columnFather_Name As Global.System.Data.DataColumn

        Private columnLocation As Global.System.Data.DataColumn

        Private columnDepartment As Global.System.Data.DataColumn

        Private columnDesignation As Global.System.Data.DataColumn

        Private columnJoining_Date As Global.System.Data.DataColumn

        Private columnbank_account As Global.System.Data.DataColumn

        Private columnAddress As Global.System.Data.DataColumn

        Private columnMobile_No As Global.System.Data.DataColumn

        Private columntot_hour As Global.System.Data.DataColumn

        Private columnpaid As Global.System.Data.DataColumn

        Private columnsno As Global.System.Data.DataColumn

        Private columnday_status As Global.System.Data.DataColumn

        Private columndays As Global.System.Data.DataColumn

        Private columndob As Global.System.Data.DataColumn

        Private columnemail As Global.System.Data.DataColumn

        Private columnComp_ID As Global.System.Data.DataColumn

        Private columnCompany_Name As Global.System.Data.DataColumn

        Private columnComp_Address As Global.System.Data.DataColumn

        Private columnimg_data As Global.System.Data.DataColumn

        Private columnalw_rate As Global.System.Data.DataColumn

        Private columnded_rate As Global.System.Data.DataColumn

        Private columnded_amt As Global.System.Data.DataColumn

        Private columnLeft_Date As Global.System.Data.DataColumn

        Private columngender As Global.System.Data.DataColumn

        Private columnConfirm_Date As Global.System.Data.DataColumn

        Private columnRetire_Date As Global.System.Data.DataColumn

        Private columnEmployeement_Type As Global.System.Data.DataColumn

        Private columnBirth_Place As Global.System.Data.DataColumn

        Private columnPermanent_Address As Global.System.Data.DataColumn

        Private columnMother_Name As Global.System.Data.DataColumn

        Private columnEmp_Group As Global.System.Data.DataColumn

        Private columnGrade As Global.System.Data.DataColumn

        Private columnPermanent As Global.System.Data.DataColumn

        Private columnProbation As Global.System.Data.DataColumn

        Private columnrow_num As Global.System.Data.DataColumn

        Private columnnominee_name As Global.System.Data.DataColumn

        Private columnpf_per As Global.System.Data.DataColumn

        Private columnesic_per As Global.System.Data.DataColumn

        Private columnpension_per As Global.System.Data.DataColumn

        Private columncontact_no As Global.System.Data.DataColumn

        ''' <summary>
        ''' VB identifiers ignore case, so this field could not be named columnaddress next to
        ''' columnAddress. The leading underscore is all that keeps the two fields apart, so a
        ''' rename must keep them distinct.
        ''' </summary>
        Private _columnaddress As Global.System.Data.DataColumn

        Private columnrelationship As Global.System.Data.DataColumn

        ''' <summary>
        ''' _columnemployee_name is a separate field from columnEmployee_Name for the same
        ''' case-insensitivity reason, so the two can be bound to different columns.
        ''' </summary>
        Private _columnemployee_name As Global.System.Data.DataColumn

        ''' <summary>
        ''' _columncard_no is distinct from columnCard_No in the same way. Using the wrong one reads
        ''' a different column.
        ''' </summary>
        Private _columncard_no As Global.System.Data.DataColumn

        Private columncontact_email As Global.System.Data.DataColumn

        Private columnPaid_days As Global.System.Data.DataColumn

        ''' <summary>
        ''' columnpaid1 is a separate field from columnpaid, and paidColumn below returns
        ''' columnpaid, not this one.
        ''' </summary>
        Private columnpaid1 As Global.System.Data.DataColumn

        ''' <summary>
        ''' Sets the name used by the DataSet's InitVars lookup, then builds the columns inside
        ''' BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Emp_Info_PaySlip"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Same copying rules as Emp_EarningDataTable's table constructor. Settings that differ
        ''' from the source's DataSet are carried over, and the source must belong to a DataSet.
        ''' </summary>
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

        ''' <summary>
        ''' Properties from Joining_DateColumn on return their cached field unchanged. A caller gets
        ''' Nothing if the column was never created or bound.
        ''' </summary>
        Public ReadOnly Property Joining_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJoining_Date
            End Get
        End Property

        Public ReadOnly Property bank_accountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbank_account
            End Get
        End Property

        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        Public ReadOnly Property Mobile_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobile_No
            End Get
        End Property

        Public ReadOnly Property tot_hourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_hour
            End Get
        End Property

        ''' <summary>
        ''' Returns columnpaid. The similarly named columnpaid1 has no property among these.
        ''' </summary>
        Public ReadOnly Property paidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpaid
            End Get
        End Property

        Public ReadOnly Property snoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsno
            End Get
        End Property

        Public ReadOnly Property day_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnday_status
            End Get
        End Property

        Public ReadOnly Property daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndays
            End Get
        End Property

        Public ReadOnly Property dobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndob
            End Get
        End Property

        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property

        Public ReadOnly Property Comp_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_ID
            End Get
        End Property

        Public ReadOnly Property Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property

        Public ReadOnly Property Comp_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Address
            End Get
        End Property

        ''' <summary>
        ''' img_data's column is handed out like the others. Its type is fixed wherever the column
        ''' is created.
        ''' </summary>
        Public ReadOnly Property img_dataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimg_data
            End Get
        End Property

        Public ReadOnly Property alw_rateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalw_rate
            End Get
        End Property

        Public ReadOnly Property ded_rateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnded_rate
            End Get
        End Property

        Public ReadOnly Property ded_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnded_amt
            End Get
        End Property

        Public ReadOnly Property Left_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeft_Date
            End Get
        End Property

        Public ReadOnly Property genderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngender
            End Get
        End Property

        Public ReadOnly Property Confirm_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfirm_Date
            End Get
        End Property

        Public ReadOnly Property Retire_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRetire_Date
            End Get
        End Property

        Public ReadOnly Property Employeement_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployeement_Type
            End Get
        End Property

        Public ReadOnly Property Birth_PlaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirth_Place
            End Get
        End Property

        Public ReadOnly Property Permanent_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermanent_Address
            End Get
        End Property
    End Class

    Partial Public Class Emp_Info_PaySlipRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmp_Info_PaySlip = CType(Me.Table,Emp_Info_PaySlipDataTable)
        End Sub
    End Class

    Partial Public Class Salary_ReportDataTable
        Inherits Global.System.Data.TypedTableBase(Of Salary_ReportRow)

        ''' <summary>
        ''' Backing fields for the Salary_Report columns, forty-four in all. Several pairs differ
        ''' only in case or a leading underscore.
        ''' </summary>
        Private columnmonth_date As Global.System.Data.DataColumn

        Private columnemployee_id As Global.System.Data.DataColumn

        Private columntot_absent As Global.System.Data.DataColumn

        Private columntot_present As Global.System.Data.DataColumn

        Private columntot_leave As Global.System.Data.DataColumn

        Private columntot_holiday As Global.System.Data.DataColumn

        Private columntot_att_days As Global.System.Data.DataColumn

        Private columntot_weeklyoff As Global.System.Data.DataColumn

        Private columntot_ot As Global.System.Data.DataColumn

        Private columntot_minute As Global.System.Data.DataColumn

        Private columntotal_od As Global.System.Data.DataColumn

        Private columntot_hour As Global.System.Data.DataColumn

        Private columnpaid As Global.System.Data.DataColumn

        Private columnemployee_code As Global.System.Data.DataColumn

        Private columnEmployee_Name As Global.System.Data.DataColumn

        Private columnBranch As Global.System.Data.DataColumn

        Private columnDepartment As Global.System.Data.DataColumn

        Private columnDesignation As Global.System.Data.DataColumn

        Private columnalw_id As Global.System.Data.DataColumn

        Private columnalw_name As Global.System.Data.DataColumn

        Private columnalw_nature As Global.System.Data.DataColumn

        Private columnnature_id As Global.System.Data.DataColumn

        Private columnday_status As Global.System.Data.DataColumn

        Private columnMachine_No As Global.System.Data.DataColumn

        Private columnsno As Global.System.Data.DataColumn

        Private columnField_Name As Global.System.Data.DataColumn

        Private columnField_Value As Global.System.Data.DataColumn

        Private columnVBranch As Global.System.Data.DataColumn

        Private columnVDepartment As Global.System.Data.DataColumn

        Private columnVDesignation As Global.System.Data.DataColumn

        Private columnVMachine_No As Global.System.Data.DataColumn

        ''' <summary>
        ''' _columnEmployee_Code and columnemployee_code are two fields, because VB names ignore
        ''' case and only the underscore separates them.
        ''' </summary>
        Private _columnEmployee_Code As Global.System.Data.DataColumn

        Private columnCompany_Name As Global.System.Data.DataColumn

        Private columnComp_Address As Global.System.Data.DataColumn

        Private columntotal_ot As Global.System.Data.DataColumn

        Private columncard_no As Global.System.Data.DataColumn

        Private columnfather_name As Global.System.Data.DataColumn

        Private columnI_II_half As Global.System.Data.DataColumn

        Private columnrow_num As Global.System.Data.DataColumn

        Private columnapp_date As Global.System.Data.DataColumn

        Private columndob As Global.System.Data.DataColumn

        Private columncomp_id As Global.System.Data.DataColumn

        ''' <summary>
        ''' _columnEmployee_Name sits beside columnEmployee_Name. Each has its own property,
        ''' Employee_NameColumn and _Employee_NameColumn.
        ''' </summary>
        Private _columnEmployee_Name As Global.System.Data.DataColumn

        ''' <summary>
        ''' _columnCompany_Name is separate from columnCompany_Name, and _Company_NameColumn below
        ''' returns it.
        ''' </summary>
        Private _columnCompany_Name As Global.System.Data.DataColumn

        ''' <summary>
        ''' Names the table "Salary_Report", the name InitVars looks up, then builds its columns.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Salary_Report"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Table constructor with the same rules as the other typed tables. CaseSensitive, Locale
        ''' and Namespace are copied only where they differ from the source's DataSet.
        ''' </summary>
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

        ''' <summary>
        ''' Column accessors return the cached fields. With initTable False in the DataSet's
        ''' InitVars, these keep their earlier values.
        ''' </summary>
        Public ReadOnly Property month_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth_date
            End Get
        End Property

        Public ReadOnly Property employee_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_id
            End Get
        End Property

        Public ReadOnly Property tot_absentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_absent
            End Get
        End Property

        Public ReadOnly Property tot_presentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_present
            End Get
        End Property

        Public ReadOnly Property tot_leaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_leave
            End Get
        End Property

        Public ReadOnly Property tot_holidayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_holiday
            End Get
        End Property

        Public ReadOnly Property tot_att_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_att_days
            End Get
        End Property

        Public ReadOnly Property tot_weeklyoffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_weeklyoff
            End Get
        End Property

        Public ReadOnly Property tot_otColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_ot
            End Get
        End Property

        Public ReadOnly Property tot_minuteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_minute
            End Get
        End Property

        Public ReadOnly Property total_odColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal_od
            End Get
        End Property

        Public ReadOnly Property tot_hourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_hour
            End Get
        End Property

        Public ReadOnly Property paidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpaid
            End Get
        End Property

        ''' <summary>
        ''' employee_codeColumn returns the lower-case field, not _columnEmployee_Code.
        ''' </summary>
        Public ReadOnly Property employee_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_code
            End Get
        End Property

        Public ReadOnly Property Employee_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee_Name
            End Get
        End Property

        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property

        Public ReadOnly Property DesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property

        Public ReadOnly Property alw_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalw_id
            End Get
        End Property

        Public ReadOnly Property alw_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalw_name
            End Get
        End Property

        Public ReadOnly Property alw_natureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalw_nature
            End Get
        End Property

        Public ReadOnly Property nature_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnature_id
            End Get
        End Property

        Public ReadOnly Property day_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnday_status
            End Get
        End Property

        Public ReadOnly Property Machine_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMachine_No
            End Get
        End Property

        Public ReadOnly Property snoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsno
            End Get
        End Property

        Public ReadOnly Property Field_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField_Name
            End Get
        End Property

        Public ReadOnly Property Field_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField_Value
            End Get
        End Property

        Public ReadOnly Property VBranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVBranch
            End Get
        End Property

        Public ReadOnly Property VDepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVDepartment
            End Get
        End Property

        Public ReadOnly Property Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property

        Public ReadOnly Property Comp_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Address
            End Get
        End Property

        Public ReadOnly Property total_otColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal_ot
            End Get
        End Property

        Public ReadOnly Property card_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncard_no
            End Get
        End Property

        Public ReadOnly Property father_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfather_name
            End Get
        End Property

        Public ReadOnly Property I_II_halfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnI_II_half
            End Get
        End Property

        Public ReadOnly Property row_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrow_num
            End Get
        End Property

        Public ReadOnly Property app_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapp_date
            End Get
        End Property

        Public ReadOnly Property dobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndob
            End Get
        End Property

        Public ReadOnly Property comp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomp_id
            End Get
        End Property

        ''' <summary>
        ''' Returns _columnEmployee_Name, not the field behind Employee_NameColumn. The two
        ''' properties give different DataColumn objects, so pick the one matching the column name
        ''' you need.
        ''' </summary>
        Public ReadOnly Property _Employee_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnEmployee_Name
            End Get
        End Property

        ''' <summary>
        ''' Returns _columnCompany_Name, a different field from the one Company_NameColumn returns.
        ''' </summary>
        Public ReadOnly Property _Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnCompany_Name
            End Get
        End Property

        ''' <summary>
        ''' Typed row events for this table. A handler must have the
        ''' Salary_ReportRowChangeEventHandler signature and receives the row and DataRowAction
        ''' through e.
        ''' </summary>
        Public Event Salary_ReportRowChanging As Salary_ReportRowChangeEventHandler

        Public Event Salary_ReportRowChanged As Salary_ReportRowChangeEventHandler

        Public Event Salary_ReportRowDeleting As Salary_ReportRowChangeEventHandler

        Public Event Salary_ReportRowDeleted As Salary_ReportRowChangeEventHandler
    End Class

    Partial Public Class MasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of MasterRow)

        ''' <summary>
        ''' Backing fields for the Master columns. Only some of them have a property in this part.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn

        Private columnname As Global.System.Data.DataColumn

        Private columndisp_name As Global.System.Data.DataColumn

        Private columnbranch_phoneno As Global.System.Data.DataColumn

        Private columnbranch_email As Global.System.Data.DataColumn

        Private columnbranch_mobileno As Global.System.Data.DataColumn

        Private columnaddress As Global.System.Data.DataColumn

        Private columnremarks As Global.System.Data.DataColumn

        Private columnapplicable_date As Global.System.Data.DataColumn

        Private columnfirst_weekly_off As Global.System.Data.DataColumn

        Private columnsecond_weekly_off As Global.System.Data.DataColumn

        Private columnapplicable_month As Global.System.Data.DataColumn

        Private columncategory_name As Global.System.Data.DataColumn

        Private columnshift_grp_name As Global.System.Data.DataColumn

        Private columnpattern_type As Global.System.Data.DataColumn

        Private columnstart_date As Global.System.Data.DataColumn

        Private columnend_date As Global.System.Data.DataColumn

        Private columnon_days As Global.System.Data.DataColumn

        Private columndays_status As Global.System.Data.DataColumn

        Private columncountry As Global.System.Data.DataColumn

        Private columnpin_code As Global.System.Data.DataColumn

        Private columnstd_code As Global.System.Data.DataColumn

        Private columnstate As Global.System.Data.DataColumn

        Private columncode As Global.System.Data.DataColumn

        Private columnwebsite As Global.System.Data.DataColumn

        Private columndeductvalue As Global.System.Data.DataColumn

        Private columnrules As Global.System.Data.DataColumn

        Private columntimevalue As Global.System.Data.DataColumn

        Private columnshift_start As Global.System.Data.DataColumn

        Private columnshift_end As Global.System.Data.DataColumn

        Private columnbank_name As Global.System.Data.DataColumn

        Private columngrp_name As Global.System.Data.DataColumn

        Private columnamount As Global.System.Data.DataColumn

        Private columncalculation_base As Global.System.Data.DataColumn

        Private columncalculation_style As Global.System.Data.DataColumn

        Private columnapp_date As Global.System.Data.DataColumn

        Private columnmax_amt As Global.System.Data.DataColumn

        Private columncalc_mode As Global.System.Data.DataColumn

        Private columnded_type As Global.System.Data.DataColumn

        Private columnformula_txt As Global.System.Data.DataColumn

        Private columnmin_salary As Global.System.Data.DataColumn

        Private columnmax_salary As Global.System.Data.DataColumn

        Private columnper_amt As Global.System.Data.DataColumn

        Private columnded_amt As Global.System.Data.DataColumn

        Private columncalc_type As Global.System.Data.DataColumn

        Private columnbon_id As Global.System.Data.DataColumn

        Private columnbon_name As Global.System.Data.DataColumn

        Private columnmin_workdays As Global.System.Data.DataColumn

        Private columnbon_calcmode As Global.System.Data.DataColumn

        Private columnif_perc As Global.System.Data.DataColumn

        Private columnwages_bon As Global.System.Data.DataColumn

        Private columnmax_bon_amnt As Global.System.Data.DataColumn

        Private columnot_id As Global.System.Data.DataColumn

        Private columnot_name As Global.System.Data.DataColumn

        Private columnpay_rate As Global.System.Data.DataColumn

        Private columnmax_ot_alwd As Global.System.Data.DataColumn

        Private columnround_off As Global.System.Data.DataColumn

        Private columnformula As Global.System.Data.DataColumn

        Private columnround_type As Global.System.Data.DataColumn

        ''' <summary>
        ''' Gives the name "Master", which the DataSet's InitVars relies on, then builds the columns
        ''' between BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Master"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies name, prefix and capacity from an existing table, and CaseSensitive, Locale and
        ''' Namespace only where they differ from its DataSet. Throws if the source has no DataSet.
        ''' </summary>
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

        ''' <summary>
        ''' Each accessor returns its field as is. It is Nothing until the table's InitClass or
        ''' InitVars assigns it.
        ''' </summary>
        Public ReadOnly Property pattern_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpattern_type
            End Get
        End Property

        Public ReadOnly Property start_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstart_date
            End Get
        End Property

        Public ReadOnly Property end_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnend_date
            End Get
        End Property

        Public ReadOnly Property on_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnon_days
            End Get
        End Property

        Public ReadOnly Property days_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndays_status
            End Get
        End Property

        Public ReadOnly Property countryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncountry
            End Get
        End Property

        Public ReadOnly Property pin_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpin_code
            End Get
        End Property

        Public ReadOnly Property std_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstd_code
            End Get
        End Property

        Public ReadOnly Property stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property

        Public ReadOnly Property websiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwebsite
            End Get
        End Property

        Public ReadOnly Property deductvalueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeductvalue
            End Get
        End Property

        Public ReadOnly Property rulesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrules
            End Get
        End Property

        Public ReadOnly Property timevalueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntimevalue
            End Get
        End Property

        Public ReadOnly Property shift_startColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift_start
            End Get
        End Property

        Public ReadOnly Property shift_endColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift_end
            End Get
        End Property

        Public ReadOnly Property bank_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbank_name
            End Get
        End Property

        Public ReadOnly Property grp_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrp_name
            End Get
        End Property

        Public ReadOnly Property amountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnamount
            End Get
        End Property

        Public ReadOnly Property calculation_baseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalculation_base
            End Get
        End Property

        Public ReadOnly Property calculation_styleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalculation_style
            End Get
        End Property

        Public ReadOnly Property app_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnapp_date
            End Get
        End Property

        Public ReadOnly Property max_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_amt
            End Get
        End Property

        Public ReadOnly Property calc_modeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalc_mode
            End Get
        End Property

        Public ReadOnly Property ded_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnded_type
            End Get
        End Property

        Public ReadOnly Property formula_txtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnformula_txt
            End Get
        End Property

        Public ReadOnly Property min_salaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmin_salary
            End Get
        End Property

        Public ReadOnly Property max_salaryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_salary
            End Get
        End Property

        Public ReadOnly Property per_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnper_amt
            End Get
        End Property

        Public ReadOnly Property ded_amtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnded_amt
            End Get
        End Property

        Public ReadOnly Property calc_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalc_type
            End Get
        End Property

        Public ReadOnly Property bon_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbon_id
            End Get
        End Property

        Public ReadOnly Property bon_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbon_name
            End Get
        End Property

        Public ReadOnly Property min_workdaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmin_workdays
            End Get
        End Property

        Public ReadOnly Property bon_calcmodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbon_calcmode
            End Get
        End Property

        Public ReadOnly Property if_percColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnif_perc
            End Get
        End Property

        Public ReadOnly Property wages_bonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwages_bon
            End Get
        End Property

        Public ReadOnly Property max_bon_amntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_bon_amnt
            End Get
        End Property

        Public ReadOnly Property ot_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnot_id
            End Get
        End Property

        Public ReadOnly Property ot_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnot_name
            End Get
        End Property

        ''' <summary>
        ''' Typed Master row events, using MasterRowChangeEventHandler.
        ''' </summary>
        Public Event MasterRowChanging As MasterRowChangeEventHandler

        Public Event MasterRowChanged As MasterRowChangeEventHandler

        Public Event MasterRowDeleting As MasterRowChangeEventHandler

        Public Event MasterRowDeleted As MasterRowChangeEventHandler
    End Class

    Partial Public Class MasterRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Rows come only from the table's row builder. The cast ties the row to its
        ''' MasterDataTable and throws for any other table type.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMaster = CType(Me.Table,MasterDataTable)
        End Sub
    End Class

    Partial Public Class TimeLoss_DailyRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Owning table, cast once when the row is built.
        ''' </summary>
        Private tableTimeLoss_Daily As TimeLoss_DailyDataTable

        ''' <summary>
        ''' MyBase.New(rb) attaches the row to its table before Me.Table is read.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTimeLoss_Daily = CType(Me.Table,TimeLoss_DailyDataTable)
        End Sub
    End Class

    Partial Public Class TemplateRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Same pattern for Template rows: the cast fails with InvalidCastException if the row's
        ''' table is not a TemplateDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTemplate = CType(Me.Table,TemplateDataTable)
        End Sub
    End Class

    Partial Public Class Dt_SummeryRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed owner reference set in the constructor.
        ''' </summary>
        Private tableDt_Summery As Dt_SummeryDataTable

        ''' <summary>
        ''' Builds a Dt_Summery row attached to its table through the builder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDt_Summery = CType(Me.Table,Dt_SummeryDataTable)
        End Sub
    End Class

    Partial Public Class Dt_Late_OverstayRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Dt_Late_Overstay rows cache their typed table the same way, right after the base
        ''' constructor.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDt_Late_Overstay = CType(Me.Table,Dt_Late_OverstayDataTable)
        End Sub
    End Class

    Partial Public Class Dt_PercentageDataTable
        Inherits Global.System.Data.TypedTableBase(Of Dt_PercentageRow)

        ''' <summary>
        ''' Names the table "Dt_Percentage", the string the DataSet's InitVars looks up, before
        ''' building its columns.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Dt_Percentage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Table constructor with the usual conditional copying of CaseSensitive, Locale and
        ''' Namespace.
        ''' </summary>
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

        Public ReadOnly Property employee_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemployee_id
            End Get
        End Property

        Public ReadOnly Property Employee_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee_Code
            End Get
        End Property

        ''' <summary>
        ''' The underlying column name is "Card_no", with a lower-case n, as InitVars shows.
        ''' </summary>
        Public ReadOnly Property Card_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCard_no
            End Get
        End Property

        Public ReadOnly Property Employee_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee_Name
            End Get
        End Property

        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property

        Public ReadOnly Property DesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property

        Public ReadOnly Property Machine_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMachine_No
            End Get
        End Property

        ''' <summary>
        ''' The column behind this property is named "Company Name", with a space.
        ''' </summary>
        Public ReadOnly Property Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property

        ''' <summary>
        ''' Typed row events for Dt_Percentage, using the matching delegate.
        ''' </summary>
        Public Event Dt_PercentageRowChanging As Dt_PercentageRowChangeEventHandler

        Public Event Dt_PercentageRowChanged As Dt_PercentageRowChangeEventHandler

        Public Event Dt_PercentageRowDeleting As Dt_PercentageRowChangeEventHandler

        Public Event Dt_PercentageRowDeleted As Dt_PercentageRowChangeEventHandler

        ''' <summary>
        ''' Binds twenty-eight column fields by exact name. Several names contain spaces ("Employee
        ''' Name", "Machine No", "Company Name"), and others use spellings such as "presnt_per" and
        ''' "absnt_per" that must stay as written. Any name not present gives that field Nothing
        ''' without an error.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnemployee_id = MyBase.Columns("employee_id")
            Me.columnEmployee_Code = MyBase.Columns("Employee_Code")
            Me.columnCard_no = MyBase.Columns("Card_no")
            Me.columnEmployee_Name = MyBase.Columns("Employee Name")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnDesignation = MyBase.Columns("Designation")
            ' "Machine No" has a space while the property is Machine_NoColumn. String indexing on
            ' a row needs the spaced form.
            Me.columnMachine_No = MyBase.Columns("Machine No")
            Me.columnCompany_Name = MyBase.Columns("Company Name")
            Me.columntot_present = MyBase.Columns("tot_present")
            Me.columnpresnt_per = MyBase.Columns("presnt_per")
            Me.columntot_absent = MyBase.Columns("tot_absent")
            Me.columnabsnt_per = MyBase.Columns("absnt_per")
            Me.columntot_leave = MyBase.Columns("tot_leave")
            Me.columnleave_per = MyBase.Columns("leave_per")
            Me.columntot_holiday = MyBase.Columns("tot_holiday")
            Me.columnholiday_per = MyBase.Columns("holiday_per")
            Me.columntot_weeklyoff = MyBase.Columns("tot_weeklyoff")
            Me.columnweeklyoff_per = MyBase.Columns("weeklyoff_per")
            Me.columntot_ot = MyBase.Columns("tot_ot")
            Me.columntotal_od = MyBase.Columns("total_od")
            Me.columnOd_per = MyBase.Columns("Od_per")
            Me.columntot_att_days = MyBase.Columns("tot_att_days")
            Me.columntotalDay_per = MyBase.Columns("totalDay_per")
            Me.columntot_hour = MyBase.Columns("tot_hour")
            Me.columntotal_emp = MyBase.Columns("total_emp")
            Me.columnShift = MyBase.Columns("Shift")
            Me.columnTotEncash = MyBase.Columns("TotEncash")
        End Sub
    End Class

    Partial Public Class CommandDataTable
        Inherits Global.System.Data.TypedTableBase(Of CommandRow)

        ''' <summary>
        ''' Creates seventeen columns in fixed order, VALUE at ordinal 0 through LEAVENAME at 16.
        ''' None has an expression, and all accept DBNull by default.
        ''' </summary>
        Private Sub InitClass()
            Me.columnVALUE = New Global.System.Data.DataColumn("VALUE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALUE)
            Me.columnOFFTYPE = New Global.System.Data.DataColumn("OFFTYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOFFTYPE)
            Me.columnABSENT = New Global.System.Data.DataColumn("ABSENT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnABSENT)
            Me.columnPRESENT = New Global.System.Data.DataColumn("PRESENT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRESENT)
            Me.columnWeekly_Off = New Global.System.Data.DataColumn("Weekly_Off", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeekly_Off)
            Me.columnCOMPID = New Global.System.Data.DataColumn("COMPID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPID)
            Me.columnCOMPNAME = New Global.System.Data.DataColumn("COMPNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPNAME)
            Me.columnBRANCHID = New Global.System.Data.DataColumn("BRANCHID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRANCHID)
            Me.columnBRANCHNAME = New Global.System.Data.DataColumn("BRANCHNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBRANCHNAME)
            Me.columnDEPTID = New Global.System.Data.DataColumn("DEPTID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPTID)
            Me.columnDEPTNAME = New Global.System.Data.DataColumn("DEPTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPTNAME)
            Me.columnDESIGID = New Global.System.Data.DataColumn("DESIGID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESIGID)
            Me.columnDESIGNAME = New Global.System.Data.DataColumn("DESIGNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESIGNAME)
            ' EARLYHOUR and LATEHOUR are Decimal, so fractional hours such as 0.25 are stored
            ' exactly. The ID and count columns are Integer and the names are String.
            Me.columnEARLYHOUR = New Global.System.Data.DataColumn("EARLYHOUR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEARLYHOUR)
            Me.columnLATEHOUR = New Global.System.Data.DataColumn("LATEHOUR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLATEHOUR)
            ' NOOFPERSON is Integer at ordinal 15, and LEAVENAME follows at 16.
            Me.columnNOOFPERSON = New Global.System.Data.DataColumn("NOOFPERSON", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOOFPERSON)
            Me.columnLEAVENAME = New Global.System.Data.DataColumn("LEAVENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEAVENAME)
        End Sub
    End Class

    Partial Public Class CommandRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed owner reference, assigned once in the constructor.
        ''' </summary>
        Private tableCommand As CommandDataTable

        ''' <summary>
        ''' Attaches the row through the builder, then casts its table to CommandDataTable, throwing
        ''' if it is any other type.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommand = CType(Me.Table,CommandDataTable)
        End Sub
    End Class

    Partial Public Class Daily_AttendanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of Daily_AttendanceRow)

        ''' <summary>
        ''' Backing fields for the Daily_Attendance columns, filled when the table builds or binds
        ''' its columns.
        ''' </summary>
        Private columnEmployee_Code As Global.System.Data.DataColumn

        Private columnEmployee_Name As Global.System.Data.DataColumn

        Private columnBranch As Global.System.Data.DataColumn

        Private columnDepartment As Global.System.Data.DataColumn

        Private columnDesignation As Global.System.Data.DataColumn

        Private columnMachine_No As Global.System.Data.DataColumn

        Private columnatt_month As Global.System.Data.DataColumn

        Private columnemp_id As Global.System.Data.DataColumn

        Private columnin_time As Global.System.Data.DataColumn

        Private columnout_time As Global.System.Data.DataColumn

        Private columnpunch_tag As Global.System.Data.DataColumn

        Private columndev_id As Global.System.Data.DataColumn

        Private columnshiftgroup_id As Global.System.Data.DataColumn

        Private columnshift_id As Global.System.Data.DataColumn

        Private columntot_min As Global.System.Data.DataColumn

        Private columnot_minute As Global.System.Data.DataColumn

        Private columnshift_late_minute As Global.System.Data.DataColumn

        Private columnearly_dep_minute As Global.System.Data.DataColumn

        Private columnwork_id As Global.System.Data.DataColumn

        Private columnday_status As Global.System.Data.DataColumn

        Private columnshift As Global.System.Data.DataColumn

        Private columnshift_start As Global.System.Data.DataColumn

        Private columnshift_end As Global.System.Data.DataColumn

        Private columnwork_status As Global.System.Data.DataColumn

        Private columnShift_Group As Global.System.Data.DataColumn

        Private columncard_number As Global.System.Data.DataColumn

        Private columnAtt_Date As Global.System.Data.DataColumn

        Private columnremarks As Global.System.Data.DataColumn

        Private columntot_hrs As Global.System.Data.DataColumn

        Private columnCompany_Name As Global.System.Data.DataColumn

        Private columnComp_Address As Global.System.Data.DataColumn

        Private columnpunch_from As Global.System.Data.DataColumn

        Private columnaprved_tag As Global.System.Data.DataColumn

        Private columnI_Half As Global.System.Data.DataColumn

        Private columnII_Half As Global.System.Data.DataColumn

        ''' <summary>
        ''' Names the table "Daily_Attendance", the key InitVars uses, then builds the columns
        ''' inside BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.TableName = "Daily_Attendance"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Table constructor with the same conditional copying as the other typed tables. The
        ''' source must belong to a DataSet.
        ''' </summary>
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

        ''' <summary>
        ''' Column accessors, each returning its field unchanged.
        ''' </summary>
        Public ReadOnly Property Employee_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee_Code
            End Get
        End Property

        Public ReadOnly Property Employee_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployee_Name
            End Get
        End Property

        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        Public ReadOnly Property DepartmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property

        Public ReadOnly Property DesignationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property

        Public ReadOnly Property Machine_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMachine_No
            End Get
        End Property

        Public ReadOnly Property att_monthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnatt_month
            End Get
        End Property

        Public ReadOnly Property emp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemp_id
            End Get
        End Property

        ''' <summary>
        ''' in_timeColumn and out_timeColumn return separate fields, each bound to its own column.
        ''' </summary>
        Public ReadOnly Property in_timeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnin_time
            End Get
        End Property

        Public ReadOnly Property out_timeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnout_time
            End Get
        End Property

        Public ReadOnly Property punch_tagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpunch_tag
            End Get
        End Property

        Public ReadOnly Property dev_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndev_id
            End Get
        End Property

        Public ReadOnly Property shiftgroup_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshiftgroup_id
            End Get
        End Property

        Public ReadOnly Property shift_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift_id
            End Get
        End Property

        Public ReadOnly Property tot_minColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_min
            End Get
        End Property

        Public ReadOnly Property ot_minuteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnot_minute
            End Get
        End Property

        Public ReadOnly Property shift_late_minuteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift_late_minute
            End Get
        End Property

        Public ReadOnly Property early_dep_minuteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnearly_dep_minute
            End Get
        End Property

        Public ReadOnly Property work_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwork_id
            End Get
        End Property

        Public ReadOnly Property day_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnday_status
            End Get
        End Property

        Public ReadOnly Property shiftColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift
            End Get
        End Property

        Public ReadOnly Property shift_startColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift_start
            End Get
        End Property

        Public ReadOnly Property shift_endColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshift_end
            End Get
        End Property

        Public ReadOnly Property work_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwork_status
            End Get
        End Property

        Public ReadOnly Property Shift_GroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShift_Group
            End Get
        End Property

        Public ReadOnly Property card_numberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncard_number
            End Get
        End Property

        Public ReadOnly Property Att_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtt_Date
            End Get
        End Property

        Public ReadOnly Property remarksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremarks
            End Get
        End Property

        Public ReadOnly Property tot_hrsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntot_hrs
            End Get
        End Property

        Public ReadOnly Property Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property

        Public ReadOnly Property Comp_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Address
            End Get
        End Property

        Public ReadOnly Property punch_fromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpunch_from
            End Get
        End Property

        Public ReadOnly Property aprved_tagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaprved_tag
            End Get
        End Property

        ''' <summary>
        ''' I_HalfColumn and II_HalfColumn return distinct fields.
        ''' </summary>
        Public ReadOnly Property I_HalfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnI_Half
            End Get
        End Property

        Public ReadOnly Property II_HalfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnII_Half
            End Get
        End Property

        ''' <summary>
        ''' Typed Daily_Attendance row events, using the matching delegate.
        ''' </summary>
        Public Event Daily_AttendanceRowChanging As Daily_AttendanceRowChangeEventHandler

        Public Event Daily_AttendanceRowChanged As Daily_AttendanceRowChangeEventHandler

        Public Event Daily_AttendanceRowDeleting As Daily_AttendanceRowChangeEventHandler

        Public Event Daily_AttendanceRowDeleted As Daily_AttendanceRowChangeEventHandler
    End Class

    Partial Public Class Daily_AttendanceRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Caches the row's table as a Daily_AttendanceDataTable. The cast throws for rows of any
        ''' other table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDaily_Attendance = CType(Me.Table,Daily_AttendanceDataTable)
        End Sub
    End Class

    Partial Public Class Present_AbsentRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed owner reference.
        ''' </summary>
        Private tablePresent_Absent As Present_AbsentDataTable

        ''' <summary>
        ''' Present_Absent rows are built through the table's row builder, like the others.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePresent_Absent = CType(Me.Table,Present_AbsentDataTable)
        End Sub
    End Class

    Partial Public Class Dt_LoanAdvanceRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The Dt_LoanAdvance row constructor casts its table the same way.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDt_LoanAdvance = CType(Me.Table,Dt_LoanAdvanceDataTable)
        End Sub
    End Class

    Partial Public Class Dt_Pf_ReportRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Dt_Pf_Report rows follow the same builder-then-cast order. Reading Me.Table before
        ''' MyBase.New would not compile.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDt_Pf_Report = CType(Me.Table,Dt_Pf_ReportDataTable)
        End Sub
    End Class

    Partial Public Class Emp_Earning1Row
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed owner reference for Emp_Earning1 rows.
        ''' </summary>
        Private tableEmp_Earning1 As Emp_Earning1DataTable

        ''' <summary>
        ''' Casts the row's table to Emp_Earning1DataTable, a type distinct from
        ''' Emp_EarningDataTable, so a row from one table never passes for the other.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmp_Earning1 = CType(Me.Table,Emp_Earning1DataTable)
        End Sub
    End Class

    Partial Public Class DtTemperatureRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed owner reference for DtTemperature rows.
        ''' </summary>
        Private tableDtTemperature As DtTemperatureDataTable

        ''' <summary>
        ''' Last typed row constructor. Attach first, then cast.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDtTemperature = CType(Me.Table,DtTemperatureDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Event data for Emp_Earning row events. The row and action are stored once by the constructor
    ''' and exposed read-only, so an instance never changes after it is created.
    ''' </summary>
    Public Class Emp_EarningRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The typed row the event is about. Nothing is stored if the constructor was given
        ''' Nothing; no check is made.
        ''' </summary>
        Private eventRow As Emp_EarningRow

        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Keeps both arguments as given. Example: New Emp_EarningRowChangeEvent(r,
        ''' DataRowAction.Add) gives Row r and Action Add.
        ''' </summary>
        Public Sub New(ByVal row As Emp_EarningRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Returns the stored row without copying it, so handlers act on the live row in the table.
        ''' </summary>
        Public ReadOnly Property Row() As Emp_EarningRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored DataRowAction, such as Add, Change or Delete.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same read-only holder for Emp_Deduction rows, typed so handlers get an Emp_DeductionRow.
    ''' </summary>
    Public Class Emp_DeductionRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Emp_DeductionRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Emp_DeductionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Emp_DeductionRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Emp_Att_Summary row events, with the same stored-once, read-only shape.
    ''' </summary>
    Public Class Emp_Att_SummaryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Emp_Att_SummaryRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Emp_Att_SummaryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Emp_Att_SummaryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Emp_Info_PaySlip rows.
    ''' </summary>
    Public Class Emp_Info_PaySlipRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Emp_Info_PaySlipRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Emp_Info_PaySlipRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Emp_Info_PaySlipRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Salary_Report rows, handed to handlers of the four Salary_Report events.
    ''' </summary>
    Public Class Salary_ReportRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Salary_ReportRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Salary_ReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Salary_ReportRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Company_Image rows.
    ''' </summary>
    Public Class Company_ImageRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Company_ImageRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Company_ImageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Company_ImageRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Shift_Schedule rows.
    ''' </summary>
    Public Class Shift_ScheduleRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Shift_ScheduleRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Shift_ScheduleRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Shift_ScheduleRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Emp_Leave rows.
    ''' </summary>
    Public Class Emp_LeaveRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Emp_LeaveRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Emp_LeaveRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Emp_LeaveRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Master rows, used with MasterRowChangeEventHandler.
    ''' </summary>
    Public Class MasterRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As MasterRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As MasterRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As MasterRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for TimeLoss_Daily rows.
    ''' </summary>
    Public Class TimeLoss_DailyRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TimeLoss_DailyRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TimeLoss_DailyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TimeLoss_DailyRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Template rows.
    ''' </summary>
    Public Class TemplateRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TemplateRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As TemplateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As TemplateRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Emp_Leave_Detail rows.
    ''' </summary>
    Public Class Emp_Leave_DetailRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Emp_Leave_DetailRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Emp_Leave_DetailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Emp_Leave_DetailRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Dt_Summery rows.
    ''' </summary>
    Public Class Dt_SummeryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Dt_SummeryRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Dt_SummeryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Dt_SummeryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Dt_Late_Overstay rows.
    ''' </summary>
    Public Class Dt_Late_OverstayRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Dt_Late_OverstayRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Dt_Late_OverstayRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Dt_Late_OverstayRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Dt_Percentage rows, passed to that table's four events.
    ''' </summary>
    Public Class Dt_PercentageRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Dt_PercentageRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Dt_PercentageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Dt_PercentageRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Command rows.
    ''' </summary>
    Public Class CommandRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As CommandRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As CommandRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CommandRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Daily_Attendance rows.
    ''' </summary>
    Public Class Daily_AttendanceRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Daily_AttendanceRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Daily_AttendanceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Daily_AttendanceRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Present_Absent rows.
    ''' </summary>
    Public Class Present_AbsentRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Present_AbsentRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Present_AbsentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Present_AbsentRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Dt_LoanAdvance rows.
    ''' </summary>
    Public Class Dt_LoanAdvanceRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Dt_LoanAdvanceRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Dt_LoanAdvanceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Dt_LoanAdvanceRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Dt_Bank_Master rows.
    ''' </summary>
    Public Class Dt_Bank_MasterRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Dt_Bank_MasterRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Dt_Bank_MasterRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Dt_Bank_MasterRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Dt_Pf_Report rows.
    ''' </summary>
    Public Class Dt_Pf_ReportRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Dt_Pf_ReportRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Dt_Pf_ReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Dt_Pf_ReportRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holder for Emp_Earning1 rows, separate from the Emp_Earning holder because the row types
    ''' differ.
    ''' </summary>
    Public Class Emp_Earning1RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Emp_Earning1Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As Emp_Earning1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As Emp_Earning1Row
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Last holder, for DtTemperature rows. Its Row and Action properties return exactly what the
    ''' constructor received.
    ''' </summary>
    Public Class DtTemperatureRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DtTemperatureRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DtTemperatureRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DtTemperatureRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
