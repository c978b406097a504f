Imports DALWorkforce

''' <summary>
''' Business-layer front for one kind of master, chosen by the form tag given to the constructor.
''' Every call goes to the one DALCommonMaster built there. GetNewMasterDS builds the empty row
''' layout for that tag. Errors from the data layer reach the caller as a plain System.Exception. It
''' keeps the caught exception's Message and InnerException but not the caught exception itself, so
''' a caller cannot catch provider-specific exception types from this class.
''' </summary>
Public Class BCLCommonMaster
    Implements IDisposable
    ''' <summary>
    ''' The one data-layer object behind this instance. The constructor creates it from the
    ''' connection string, form tag, database type and user id. Each forwarding method calls into
    ''' it. Dispose sets it to Nothing, so a call made after Dispose finds no object to call.
    ''' </summary>
    Private objDALCommonMaster As DALCommonMaster
    ''' <summary>
    ''' Stays False until the first call to Dispose(Boolean) finishes. From then on that method's
    ''' guarded block is skipped, so the inner object is disposed at most once however many times
    ''' Dispose runs.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Keeps the form tag exactly as the caller gave it, case included. Only GetNewMasterDS reads
    ''' it, and it upper-cases the tag afresh in each comparison of its If/ElseIf chain rather than
    ''' storing an upper-cased copy.
    ''' </summary>
    Private strFrmType As String

    ''' <summary>
    ''' The form tag is stored for GetNewMasterDS and also given to the data layer, so one instance
    ''' serves one kind of master and another kind needs another instance. strDbType and intUserId
    ''' default to "SQL" and 1. Each method also passes its own strDbType argument on every call.
    ''' </summary>
    Public Sub New(ByVal Constring As String, ByVal strFrmTag As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intUserId As Integer = 1)
        ' If the tag is Nothing, every later GetNewMasterDS call fails inside its Try with a
        ' NullReferenceException from ToUpper.
        strFrmType = strFrmTag
        ' The data-layer object is created after the tag is stored and gets the same tag. The
        ' constructor has no Try, so an exception from the DALCommonMaster constructor reaches the
        ' caller with its own type and no instance of this class is returned.
        objDALCommonMaster = New DALCommonMaster(Constring, strFrmTag, strDbType, intUserId)
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag makes the second and later calls do nothing; without it a second call would
        ' call Dispose on Nothing. The inner object is disposed whether disposing is True or
        ' False. Afterwards the field is Nothing, so any later instance method fails with
        ' NullReferenceException. Inside a Try that arrives as a plain Exception; in the four
        ' methods without a Try it arrives as is.
        If Not Me.disposedValue Then
            ' The constructor always assigns this field, so on the first pass it refers to that
            ' object. Disposing it releases whatever the data layer holds.
            objDALCommonMaster.Dispose()
            ' The field is cleared inside the guard, so it goes from the constructed object to
            ' Nothing exactly once and is never set again.
            objDALCommonMaster = Nothing
        End If
        ' This sits outside the If, so it runs on every call. After the first call it only writes
        ' True over True.
        Me.disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Cleanup has already run, so the runtime is told not to finalize this object.
        GC.SuppressFinalize(Me)
    End Sub

#End Region


    ''' <summary>
    ''' Returns True when the data layer's lookup yields at least one row in its "Master_info"
    ''' table, meaning the name is already in use. Date_App left out is passed as DateTime.MinValue,
    ''' the same value GetMasterByName sends explicitly. intParentId defaults to 0.
    ''' </summary>
    Public Function IsAlreadyMasterName(ByVal MasterName As String, ByVal intMasterId As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal Date_App As DateTime = Nothing) As Boolean
        ' A runtime NullReferenceException has no InnerException. When the table lookup below
        ' fails that way, the rewrapped exception carries the message and Nothing as its inner
        ' exception.
        Try
            Dim dsMaster As New DataSet()
            ' MasterName, intMasterId, intParentId, strDbType and Date_App go to the data layer
            ' unchanged. No trimming or case folding happens in this class, so whether two
            ' spellings of a name count as the same is left to the data layer.
            dsMaster = objDALCommonMaster.GetMasterByName(MasterName, intMasterId, intParentId, strDbType, Date_App)
            ' If the returned DataSet has no table named "Master_info", Tables returns Nothing and
            ' Rows raises NullReferenceException. The caller then gets an exception, not False.
            If dsMaster.Tables("Master_info").Rows.Count > 0 Then ' Already Names exists...
                ' Any positive row count returns True, whether the table holds 1 row or 3.
                Return True
            Else
                ' Reached only when "Master_info" exists and holds zero rows, so False always
                ' means an empty result, never a failed call.
                Return False
            End If
        Catch Ex As Exception
            ' Every Try block in this class rethrows the same way: a new System.Exception built
            ' from the caught message and the caught exception's InnerException. A caller
            ' therefore always sees System.Exception and has to read Message rather than test the
            ' type.
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Three overloads share this name and are told apart by the first argument. A String employee
    ''' id selects this one, a DateTime selects the (start, end, table) form, and an Integer report
    ''' id selects the last one.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal strEmpId As String, ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal intOpt1 As Integer = 0, Optional ByVal strOpt2 As String = "") As DataSet
        ' Every argument is forwarded in the order received, including the defaults intRepType 0,
        ' intOpt1 0 and strOpt2 "". The DataSet comes back exactly as the data layer built it,
        ' with no table-name check here.
        Try
            Return objDALCommonMaster.Execute_StoredProcedure(strEmpId, dt_Start, dt_End, intRepType, strDbType, intOpt1, strOpt2)
        Catch ex As Exception
            ' Only the message and inner exception are reused. The new exception starts its own
            ' stack trace, so the frames of the original exception reach the caller only through
            ' whatever InnerException the original carried.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' CInt converts whatever the data layer returns. A value above 2,147,483,647 or below
    ''' -2,147,483,648, or one CInt cannot convert, raises an exception that the Catch rewraps.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal dtStart As DateTime, ByVal dtEnd As DateTime, ByVal strSaticTable As String, Optional ByVal strDbtype As String = "SQL") As Integer
        Try
            ' CInt rounds a fractional result to the nearest whole number, sending halves to the
            ' even neighbour: 2.5 gives 2 and 3.5 gives 4. A result that is already an Integer
            ' passes through unchanged.
            Return CInt(objDALCommonMaster.Execute_StoredProcedure(dtStart, dtEnd, strSaticTable, strDbtype))
        Catch ex As Exception
            ' An OverflowException or InvalidCastException from CInt is caught here like any
            ' data-layer error and arrives as a plain Exception with the same message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' The data layer's sixth argument is always 0 from this method, so callers cannot set it.
    ''' intGrpId is 0 when omitted.
    ''' </summary>
    Public Function DML_Punch(ByVal strEmpId As String, ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal strDbType As String = "SQL", Optional ByVal intGrpId As Integer = 0) As Boolean
        Try
            ' The trailing 0 is a literal, not a parameter. A call with only the three required
            ' arguments sends the employee id, the two dates, "SQL", 0 and 0 to the data layer.
            Return objDALCommonMaster.DML_Punch(strEmpId, dt_Start, dt_End, strDbType, intGrpId, 0)
        Catch ex As Exception
            ' A data-layer failure never turns into a False return here. The caller gets the
            ' rewrapped exception instead.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function
    ''' <summary>
    ''' Returns True when the data layer finds at least one row in "Master_info" for this id,
    ''' employee, column name and date range. A result without that table raises
    ''' NullReferenceException, as in IsAlreadyMasterName. leave_id defaults to 0.
    ''' </summary>
    Public Function IsAlreadyDate(ByVal Id As Integer, ByVal Emp_Id As Integer, ByVal ColumnNm As String, ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal strDbType As String = "SQL", Optional ByVal leave_id As Integer = 0) As Boolean
        ' As in IsAlreadyMasterName, a missing "Master_info" table or a Nothing result fails
        ' inside this Try and comes out of the Catch as a plain Exception.
        Try
            Dim dsMaster As New DataSet()
            ' Id, Emp_Id, ColumnNm, both dates, strDbType and leave_id are passed in that order.
            ' The dates are not compared here, so a range whose dtFrom is later than dtTo reaches
            ' the data layer as given.
            dsMaster = objDALCommonMaster.GetExistDt(Id, Emp_Id, ColumnNm, dtFrom, dtTo, strDbType, leave_id)
            ' Zero rows makes the method return False. Any positive count, such as 2 overlapping
            ' rows, returns True.
            If dsMaster.Tables("Master_info").Rows.Count > 0 Then ' Already Names exists...
                Return True
            Else
                ' False only when the table exists and holds no rows.
                Return False
            End If
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Only the database type is passed. Which master the maximum is taken over is fixed by the
    ''' form tag given to the constructor.
    ''' </summary>
    Public Function GetMaxMasterID(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            ' The data layer's Integer is returned as is, with no offset added in this class.
            ' Visual Basic resolves GetMaxMasterId without regard to case, so it binds despite
            ' differing in case from this method's own name.
            Return objDALCommonMaster.GetMaxMasterId(strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' intEmpId defaults to 0 when omitted, and that 0 goes to the data layer like any other id.
    ''' </summary>
    Public Function GetMaster(Optional ByVal intEmpId As Integer = 0, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The call goes to GetMaster_Info, a differently named data-layer method. The DataSet
            ' it returns is handed back unchanged.
            Return objDALCommonMaster.GetMaster_Info(intEmpId, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Dt_Applicable_Month left out arrives as DateTime.MinValue, because Nothing for a DateTime in
    ''' Visual Basic is 1/1/0001 00:00:00. The data layer cannot tell an omitted month from an
    ''' explicit 1/1/0001.
    ''' </summary>
    Public Function GetMasterById(ByVal intMasterId As Integer, Optional ByVal Dt_Applicable_Month As DateTime = Nothing, Optional ByVal strDbType As String = "SQL", Optional ByVal intOptId1 As Integer = 0) As DataSet
        ' intOptId1 defaults to 0 and is passed on unchanged together with the id, the month and
        ' the database type.
        Try
            ' intMasterId, the month, strDbType and intOptId1 keep their order. Nothing is checked
            ' here, so an id of 0 or a negative id reaches the data layer as given.
            Return objDALCommonMaster.GetMasterById(intMasterId, Dt_Applicable_Month, strDbType, intOptId1)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The start and end dates are not compared here, so a reversed range goes to the data layer as
    ''' given.
    ''' </summary>
    Public Function GetGridCalender(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal intEmp_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The arguments are forwarded in the order received: start date, end date, employee
            ' id, database type.
            Return objDALCommonMaster.GetGridCalender(start_date, end_date, intEmp_Id, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Unlike GetGridCalender, this call takes no employee id. Only the date range and database
    ''' type are sent.
    ''' </summary>
    Public Function GetCalender(ByVal dt_Start As DateTime, ByVal dt_End As DateTime, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The data layer's DataSet is returned unchanged, and failures are rewrapped the same
            ' way as in the other methods.
            Return objDALCommonMaster.GetCalender(dt_Start, dt_End, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The date sent to the data layer is always DateTime.MinValue, matching what
    ''' IsAlreadyMasterName sends when its Date_App is omitted. To pass a specific date, use
    ''' IsAlreadyMasterName.
    ''' </summary>
    Public Function GetMasterByName(ByVal MasterName As String, ByVal intMasterId As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbType As String = "SQL") As DataSet
        ' Unlike IsAlreadyMasterName, this returns the DataSet itself, so the caller sees the
        ' matching rows and not just whether any exist.
        Try
            ' intParentId defaults to 0 when omitted, so a bare name-and-id call sends 0 and
            ' DateTime.MinValue, the same pair IsAlreadyMasterName sends when both of its optional
            ' values are left out.
            Return objDALCommonMaster.GetMasterByName(MasterName, intMasterId, intParentId, strDbType, DateTime.MinValue)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Builds an empty DataSet with one table named "Master_info" whose columns match the
    ''' constructor's form tag; no rows are added. The tag is compared after ToUpper, so "empmst"
    ''' and "EMPMST" pick the same layout, and a tag already in upper case matches under any current
    ''' culture. A tag that matches no branch still returns the DataSet, holding a table with no
    ''' columns, and raises no error. A column set with AllowDBNull = False accepts an empty string
    ''' or zero but not DBNull. DataTable.Rows.Add raises NoNullAllowedException for a new row that
    ''' leaves such a column unset. A string column with MaxLength raises ArgumentException as soon
    ''' as a longer value is assigned. A column with no MaxLength line has no length limit, and a
    ''' column with no AllowDBNull line accepts DBNull.
    ''' </summary>
    Public Function GetNewMasterDS() As DataSet
        ' The Try covers the ToUpper calls on the tag and every Columns.Add. Adding a second
        ' column under a name the table already has raises DuplicateNameException, which would
        ' come out of the Catch as a plain Exception.
        Try
            ' A fresh DataSet is built on every call, so separate callers never share a layout or
            ' the rows they add to it.
            Dim ds As New DataSet()
            ' One variable is reused for every column. Each column's properties must be set before
            ' the next New, because after that c refers to the next column.
            Dim c As DataColumn
            ' "Master_info" is also the table name IsAlreadyMasterName, IsAlreadyDate and
            ' IsAlreadyApprovelName read from data-layer results.
            Dim dtMaster As DataTable = ds.Tables.Add("Master_info")
            ' The branches are tested top to bottom and the first match wins. ToUpper uses the
            ' current culture, so under a Turkish culture a lower-case tag such as "designation"
            ' upper-cases its "i" to a dotted capital and matches none of these literals, and the
            ' empty layout comes back.
            If strFrmType.ToUpper = "EMPMST" Then

                ' Employee layout. Thirteen columns reject DBNull: employee_id, employee_code,
                ' employee_fname, gender, comp_id, branch_id, department_id, designation_id,
                ' grade_id, category_id, birth_date, join_date and confirm_date. A new row must
                ' set all thirteen before Rows.Add. Every other column in this layout accepts
                ' DBNull.
                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                ' A new DataColumn accepts DBNull by default. This line is what makes employee_id
                ' required.
                c.AllowDBNull = False
                ' A DataColumn can belong to only one table. Each column is therefore created
                ' fresh with New rather than shared between layouts.
                dtMaster.Columns.Add(c)

                ' employee_code holds at most 50 characters. A 51-character code raises
                ' ArgumentException on assignment, before anything reaches the data layer.
                c = New DataColumn("employee_code", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' employee_fname is required, while employee_lname below accepts DBNull. A row can
                ' therefore be added with only a first name set.
                c = New DataColumn("employee_fname", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("employee_lname", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' gender is limited to 10 characters and is required.
                c = New DataColumn("gender", System.Type.GetType("System.String"))
                ' A value such as "Female", 6 characters, fits within the 10-character limit.
                c.AllowDBNull = False
                c.MaxLength = 10
                dtMaster.Columns.Add(c)

                ' comp_id through category_id are six required Int32 columns. A new employee row
                ' needs a number in each before Rows.Add; 0 is accepted, DBNull is not.
                c = New DataColumn("comp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("branch_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("department_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("designation_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("grade_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("category_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)


                ' birth_date, join_date and confirm_date are required. resig_date, left_date and
                ' retire_date below accept DBNull, so a row can be added with those three unset.
                c = New DataColumn("birth_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("join_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("confirm_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("resig_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("left_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("retire_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' The name keeps its mixed case. DataRow lookup by name falls back to a
                ' case-insensitive match when no two columns differ only by case, so
                ' row("birth_place") also finds this column.
                c = New DataColumn("birth_Place", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' card_no is a String, so a value with leading zeros such as "00045" keeps them.
                c = New DataColumn("card_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' EmployeeRFIDNumber allows 100 characters, twice the 50 allowed for card_no.
                c = New DataColumn("EmployeeRFIDNumber", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("employment_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' EmployeeDevicePassword and EmployeeDeviceGroup are both Strings of up to 50
                ' characters and may stay DBNull.
                c = New DataColumn("EmployeeDevicePassword", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("EmployeeDeviceGroup", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' The father name columns, and the mother and spouse name columns further down,
                ' split first and last names into separate 50-character columns, all accepting
                ' DBNull.
                c = New DataColumn("father_fname", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("father_lname", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' The names monther_fname and monther_lname are spelled this way in the layout.
                ' Code that reads them by name must use that spelling.
                c = New DataColumn("monther_fname", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("monther_lname", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' Each residential and permanent address line allows 100 characters, as do the
                ' BRANCH, COMPMST and bank branch address columns.
                c = New DataColumn("res_address1", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("res_address2", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' The residential and permanent country, state and city columns are Int32 here.
                ' The BRANCH layout types its country_id, state_id and city_id as String.
                c = New DataColumn("res_country_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("res_state_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("res_city_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Pincodes are Strings of up to 20 characters, so a leading zero such as "012345"
                ' is kept. The cheque_no column in the ESIC_CHALLAN layout is Int32 and does not
                ' keep one.
                c = New DataColumn("res_pincode", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("per_address1", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("per_address2", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' The permanent-address columns repeat the residential set with the same types and
                ' limits, so values can be copied from res_ to per_ columns without conversion.
                c = New DataColumn("per_country_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("per_state_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("per_city_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("per_pincode", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Phone and mobile numbers are Strings of up to 50 characters, so a leading "+" or
                ' zero survives.
                c = New DataColumn("res_phone_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("res_mobile_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' email allows 100 characters and accepts DBNull. Nothing in the layout checks its
                ' format.
                c = New DataColumn("email", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bloodgroup, nationality, religion and Social_Status are Int32 columns and take
                ' numbers, not text.
                c = New DataColumn("bloodgroup", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' physical_status is a String of up to 30 characters, while bloodgroup above is an
                ' Int32.
                c = New DataColumn("physical_status", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("extension_no", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' login_name and login_password are each limited to 50 characters and may stay
                ' DBNull.
                c = New DataColumn("login_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("login_password", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' holiday_group, leave_group, paygroup_id and shift_groupid are nullable Int32
                ' columns holding numeric ids rather than names.
                c = New DataColumn("holiday_group", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("paygroup_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("shift_groupid", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ot_alwd, bonus_alwd, pf_alwd, esi_alwd, pt_alwd and autoshift_alwd each hold at
                ' most 3 characters. A fourth character raises ArgumentException when the value is
                ' set.
                c = New DataColumn("ot_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' A 3-character String flag column is followed by its Int32 group id column. The
                ' same pairing is used for bonus_alwd and bonus_grp_id.
                c = New DataColumn("ot_grp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bonus_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bonus_grp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' The column is spelled shift_roasterid. Reading it as shift_rosterid raises an
                ' error, because no such column exists.
                c = New DataColumn("shift_roasterid", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' marital_status is free text of up to 30 characters, unlike the Int32
                ' nationality, religion and Social_Status that follow.
                c = New DataColumn("marital_status", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("nationality", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("religion", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Social_Status", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' machine_no is a String of up to 50 characters, so non-numeric machine codes fit.
                c = New DataColumn("machine_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' bank_account is a String, so an account number with leading zeros keeps them.
                c = New DataColumn("bank_account", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bank_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bank_branch_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' code_ifsc here allows 30 characters. ifsc_code in BANKMST and ifsc_kyc in
                ' EMP_KYC each allow 50.
                c = New DataColumn("code_ifsc", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' reason_resign allows 100 characters, the same limit as the column of that name
                ' in the EMP_E layout.
                c = New DataColumn("reason_resign", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("pf_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pf_no allows 30 characters here, 50 in the BRANCH and COMPMST layouts, and has
                ' no limit in EMP_PF. A 40-character number fits those three but raises
                ' ArgumentException in this layout.
                c = New DataColumn("pf_no", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("esi_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' esi_no allows 30 characters and accepts DBNull here. In EMP_ESIC it allows 100
                ' and is required.
                c = New DataColumn("esi_no", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Marriage_Date, passport_valid_dt, drive_licence_date and drive_badge_exp_date
                ' are nullable DateTime columns, so unknown dates can stay DBNull.
                c = New DataColumn("Marriage_Date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Emergency_No", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("spouse_fname", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("spouse_Lname", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("passport_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("passport_valid_dt", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("drive_licence_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("drive_licence_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("drive_badge_Number", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("drive_badge_exp_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Election_card_number", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Emp_Height_cms is Decimal, so a fractional value such as 172.5 is kept as given.
                c = New DataColumn("Emp_Height_cms", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Emp_identy_mark", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Emp_DoctorName", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Emp_lwf_number", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Total_child and Total_child_studying are nullable Int32 counts. Neither is
                ' checked against the other here, so a studying count larger than the total is
                ' accepted.
                c = New DataColumn("Total_child", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Total_child_studying", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' shift_id accepts DBNull here but is required in the SHIFTBREAK and ROSTERDETAILS
                ' layouts.
                c = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' dev_admin is a String of up to 10 characters.
                c = New DataColumn("dev_admin", System.Type.GetType("System.String"))
                c.MaxLength = 10
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is a nullable Int32 here. It is required in the OTMST, EMP_OT, PF,
                ' EMP_PF, TDS_SLAB and E/D layouts.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' allowed_location takes up to 300 characters, the longest limit in this layout.
                c = New DataColumn("allowed_location", System.Type.GetType("System.String"))
                c.MaxLength = 300
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' mode_of_payment allows 20 characters and accepts DBNull here. In the E/D layout
                ' it allows 50 and is required.
                c = New DataColumn("mode_of_payment", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("autoshift_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' deleted is the only Boolean column in this layout, while is_active above is
                ' Int32.
                c = New DataColumn("deleted", System.Type.GetType("System.Boolean"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' probation_month is a nullable Int32, so only whole months fit.
                c = New DataColumn("probation_month", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pan_no allows 30 characters here and 50 in the COMPMST layout.
                c = New DataColumn("pan_no", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("left_reason", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' card_no_prev has the same 50-character limit as card_no, so a value copied from
                ' card_no always fits.
                c = New DataColumn("card_no_prev", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' bank_id is a nullable Int32, separate from the free-text bank_name and
                ' bank_branch_name above.
                c = New DataColumn("bank_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)



                c = New DataColumn("pt_alwd", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 3
                dtMaster.Columns.Add(c)

                ' pt_id is a nullable Int32 paired with the 3-character pt_alwd flag before it.
                c = New DataColumn("pt_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' aadhar_no is a String of up to 50 characters, so spaces or leading zeros in the
                ' number are kept.
                c = New DataColumn("aadhar_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "DEPARTMENT" Or strFrmType.ToUpper = "DESIGNATION" Or strFrmType.ToUpper = "GRADE" _
                   Or strFrmType.ToUpper = "QUALIFICATION" Or strFrmType.ToUpper = "BLOODGROUP" Or strFrmType.ToUpper = "RELIGION" _
                   Or strFrmType.ToUpper = "NATIONALITY" Or strFrmType.ToUpper = "SOCIALSTATUS" Or strFrmType.ToUpper = "LEAVETYPE" _
                   Or strFrmType.ToUpper = "LEAVE_APPROVAL" Or strFrmType.ToUpper = "ROLE" Or strFrmType.ToUpper = "REPORTGROUPMASTER" _
                    Or strFrmType.ToUpper = "LOANTYPE" Or strFrmType.ToUpper = "RELATIONSHIP" Then

                ' One layout serves fourteen tags: DEPARTMENT, DESIGNATION, GRADE, QUALIFICATION,
                ' BLOODGROUP, RELIGION, NATIONALITY, SOCIALSTATUS, LEAVETYPE, LEAVE_APPROVAL,
                ' ROLE, REPORTGROUPMASTER, LOANTYPE and RELATIONSHIP. id, name and tag_type reject
                ' DBNull; the other five columns accept it.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in this shared layout, so a new row needs a number there even if
                ' the data layer assigns the real id later.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                ' name allows 100 characters here, against 50 in the SHIFTMASTER and HOLIDAYMST
                ' layouts.
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tag_type is required and limited to 20 characters.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' remarks allows 200 characters and may stay DBNull in this layout.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' disp_name allows 100 characters here but only 20 in the SHIFTMASTER and
                ' SHIFTGROUP layouts.
                c = New DataColumn("disp_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' without_pay, is_maternity and leave_tag_id are part of this layout for every one
                ' of the fourteen tags. Rows may leave them DBNull.
                c = New DataColumn("without_pay", System.Type.GetType("System.String"))
                ' without_pay and is_maternity are 3-character String flags, not Booleans.
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_maternity", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' leave_tag_id is a nullable Int32 id.
                c = New DataColumn("leave_tag_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "ADVANCESCHEDULE" Or strFrmType.ToUpper = "LOANSCHEDULE" Then

                ' Shared by ADVANCESCHEDULE and LOANSCHEDULE. Every column here accepts DBNull.
                ' receivable_amt and received_amt are Int32, so only whole amounts fit.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                ' sno accepts DBNull in this layout, so a new row can be added before a serial
                ' number is known.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ded_month is a DateTime, so a month is held as a full date and time.
                c = New DataColumn("ded_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("against_tran", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' receivable_amt and received_amt are Int32, whereas the amounts in the
                ' ADVANCEPAYMENT/LOANPAYMENT layout mix Int32 and Decimal.
                c = New DataColumn("receivable_amt", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("received_amt", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' tag_type sets only MaxLength = 100, so AllowDBNull keeps its default of True.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' cdate, mdate, cuser and muser are two nullable DateTime columns and two nullable
                ' Int32 columns. The same four also appear in many later layouts.
                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' remarks and calc_mode have no MaxLength and take text of any length.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_hold is a nullable Int32, not a Boolean.
                c = New DataColumn("is_hold", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("calc_mode", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "BRANCH" Then
                ' Branch layout. Only id and name reject DBNull.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' In the BRANCH layout only id and name are required; every other column may stay
                ' DBNull.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' addressL1 accepts DBNull here but is required in the COMPMST layout.
                c = New DataColumn("addressL1", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("addressL2", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' country_id, state_id and city_id are String columns in this layout, whereas
                ' BANKMST's columns of the same names are Int32. Copying values between the two
                ' layouts needs a conversion.
                c = New DataColumn("country_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("state_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("city_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' pin_code is a 20-character String, the same as in the COUNTRY/STATE/CITY and
                ' BANKMST layouts.
                c = New DataColumn("pin_code", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' branch_phoneno and branch_mobileno are Strings of up to 50 characters;
                ' branch_email allows 100.
                c = New DataColumn("branch_phoneno", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("branch_mobileno", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("branch_email", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' remarks allows 200 characters and may stay DBNull in this layout.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' auto_series holds up to 3 characters, prefix and suffix up to 10 each, and
                ' start_no and numeric_width are Int32.
                c = New DataColumn("auto_series", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("prefix", System.Type.GetType("System.String"))
                c.MaxLength = 10
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("suffix", System.Type.GetType("System.String"))
                c.MaxLength = 10
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' start_no and numeric_width are nullable Int32 columns, so only whole numbers
                ' fit.
                c = New DataColumn("start_no", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("numeric_width", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pad_char accepts at most one character. A two-character value raises
                ' ArgumentException when assigned.
                c = New DataColumn("pad_char", System.Type.GetType("System.String"))
                c.MaxLength = 1
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' The pf and esic columns below have the same names and limits as in COMPMST:
                ' numbers up to 50 characters and offices up to 100.
                c = New DataColumn("pf_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pf_startfrom and esic_startfrom are nullable DateTime columns.
                c = New DataColumn("pf_startfrom", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_office", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_startfrom", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_office", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "COUNTRY" Or strFrmType.ToUpper = "STATE" Or strFrmType.ToUpper = "CITY" Then

                ' One layout serves COUNTRY, STATE and CITY. parent_id rejects DBNull, so a row
                ' with no parent still needs a number there. IsAlreadyMasterName defaults its
                ' intParentId to 0.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id, name, parent_id and tag_type are the four required columns in this layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("parent_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' tag_type is required and allows 20 characters, the same as in the DEPARTMENT
                ' layout.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' pin_code and std_code are 20-character Strings, so leading zeros are kept.
                c = New DataColumn("pin_code", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("std_code", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' remarks allows 200 characters and may stay DBNull.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SHIFTMASTER" Then

                ' Shift layout. id, name, disp_name, shift_start, shift_end, shift_minute,
                ' expected_minute, totalbreak_no and apply_month reject DBNull; the rest accept
                ' it. disp_name is limited to 20 characters, against 50 for name.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' In this layout id is required together with the eight other columns listed in
                ' the note above.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name allows 50 characters here, half the 100 allowed in the SHIFTGROUP layout.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_name", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' shift_start and shift_end are DateTime columns, so a time of day is stored
                ' together with a date part.
                c = New DataColumn("shift_start", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("shift_end", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' shift_minute and expected_minute are required Int32 counts of minutes. An 8 hour
                ' 30 minute shift is 510. Neither value is computed from shift_start and
                ' shift_end.
                c = New DataColumn("shift_minute", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("expected_minute", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' totalbreak_no is a required Int32, so a shift without breaks still needs 0 here,
                ' not DBNull.
                c = New DataColumn("totalbreak_no", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' apply_month is a required DateTime, so a month is stored as a full date.
                c = New DataColumn("apply_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' shift_status holds at most one character.
                c = New DataColumn("shift_status", System.Type.GetType("System.String"))
                c.MaxLength = 1
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' halfday_end is a nullable DateTime, and halfday_minwork below is a nullable
                ' Int32 count of minutes.
                c = New DataColumn("halfday_end", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("halfday_minwork", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' grace_before and grace_after are nullable Int32 values. Fractional minutes do
                ' not fit.
                c = New DataColumn("grace_before", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("grace_after", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SHIFTBREAK" Then

                ' Shift break layout. Only sno accepts DBNull; every other column must be set
                ' before Rows.Add.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' shift_id is required, so every break row names its shift before Rows.Add.
                c = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name allows 50 characters and is required.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' start_time and end_time are required DateTime columns, so each also carries a
                ' date part.
                c = New DataColumn("start_time", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("end_time", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' Total_minute is required and is not computed by the DataTable. A break from
                ' 13:00 to 13:30 needs 30 set by the caller.
                c = New DataColumn("Total_minute", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' applicable_month is required, as it is in the SHIFTGROUPDTL layout.
                c = New DataColumn("applicable_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SHIFTGROUP" Then

                ' id, name and tag_type are required; disp_name accepts DBNull and is limited to
                ' 20 characters.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in this layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name allows 100 characters here, against 50 in the SHIFTMASTER layout.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tag_type is required and limited to 20 characters.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_name", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SHIFTGROUPDTL" Then

                ' grp_id and master_id accept DBNull, but tag_type and applicable_month must be
                ' set.
                c = New DataColumn("grp_id", System.Type.GetType("System.Int32"))
                ' grp_id and master_id are nullable Int32 ids.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("master_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' tag_type is required here and allows 20 characters.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' applicable_month is a required DateTime.
                c = New DataColumn("applicable_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "EMP_Q" Then

                ' employee_id and class_id are required. passing_year is a String of up to 20
                ' characters, not a number.
                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                ' employee_id is required, so each qualification row names its employee before
                ' Rows.Add.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("class_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' college_name allows 100 characters and may stay DBNull.
                c = New DataColumn("college_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' marks_obtained is Int32, so a mark such as 72.5 does not fit as given.
                c = New DataColumn("marks_obtained", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' grade_obtained allows 10 characters.
                c = New DataColumn("grade_obtained", System.Type.GetType("System.String"))
                c.MaxLength = 10
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("passing_year", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' sno comes last in this layout and may stay DBNull.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "EMP_E" Then

                ' Only employee_id is required. total_exp is Decimal, while annual_salary is Int32
                ' and takes whole amounts only.
                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                ' employee_id is required in this experience layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' previous_company and designation each allow 100 characters.
                c = New DataColumn("previous_company", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("designation", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' total_exp is Decimal, so a value such as 3.5 is kept as given.
                c = New DataColumn("total_exp", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' annual_salary is Int32 and caps at 2,147,483,647.
                c = New DataColumn("annual_salary", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("reason_resign", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' sno may stay DBNull.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "ROSTERMASTER" Then

                ' Roster layout. id, start_date and end_date reject DBNull. name accepts DBNull
                ' here, unlike most other layouts.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required here, while name accepts DBNull.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' category_id and shift_grp_id are nullable Int32 ids.
                c = New DataColumn("category_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("shift_grp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pattern_type allows 40 characters.
                c = New DataColumn("pattern_type", System.Type.GetType("System.String"))
                c.MaxLength = 40
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' start_date and end_date are required. The table does not check their order.
                c = New DataColumn("start_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("end_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' first_weekly_off and second_weekly_off are 20-character Strings, so day names
                ' rather than numbers can be stored.
                c = New DataColumn("first_weekly_off", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("second_weekly_off", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' on_days and days_status are Strings of up to 50 characters.
                c = New DataColumn("on_days", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("days_status", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "ROSTERDETAILS" Then

                ' shift_id, roster_id and month_date are required. day_status is Int32 while
                ' work_status is a String of up to 40 characters.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                ' sno may stay DBNull in the roster detail layout.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' roster_id is required together with shift_id and month_date.
                c = New DataColumn("roster_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("month_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' day_status is a nullable Int32. The WO_II layout types its day_status as a
                ' String of up to 20 characters.
                c = New DataColumn("day_status", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' work_status allows up to 40 characters.
                c = New DataColumn("work_status", System.Type.GetType("System.String"))
                c.MaxLength = 40
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "HOLIDAYMST" Then
                ' id, name and category are required, but date accepts DBNull.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the holiday layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name allows 50 characters and is required.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' category is required and allows 30 characters.
                c = New DataColumn("category", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' The column is named "date". Rows address it by that name.
                c = New DataColumn("date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "HOLIDAYGROUP" Then
                ' id and group_name are required; holiday_id accepts DBNull.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the holiday group layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' holiday_id is a nullable Int32.
                c = New DataColumn("holiday_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' group_name allows 50 characters and is required.
                c = New DataColumn("group_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "COMPMST" Then

                ' Company layout. ID and user_id are Int16, which holds -32,768 to 32,767, so a
                ' value such as 40000 is rejected when assigned. ID, Code, company_nm, addressL1,
                ' phone_no, email_id, comp_tag and user_id reject DBNull.
                c = New DataColumn("ID", System.Type.GetType("System.Int16"))
                ' ID is Int16 here, while most other layouts use Int32 for id.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' Code holds at most 15 characters.
                c = New DataColumn("Code", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 15
                dtMaster.Columns.Add(c)

                ' company_nm allows 100 characters and is required.
                c = New DataColumn("company_nm", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' addressL1 is required here, unlike in the BRANCH layout.
                c = New DataColumn("addressL1", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("addressL2", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' country_nm, state_nm and city_nm hold text, not the numeric ids used in other
                ' layouts.
                c = New DataColumn("country_nm", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("state_nm", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("city_nm", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("pin_code", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

                ' phone_no and email_id are required here, so a company row needs both before
                ' Rows.Add.
                c = New DataColumn("phone_no", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("email_id", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' website, tin_no and pan_no accept DBNull.
                c = New DataColumn("website", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("tin_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("pan_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' comp_tag is required and holds at most 3 characters.
                c = New DataColumn("comp_tag", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 3
                dtMaster.Columns.Add(c)

                ' user_id is Int16 and required, so a user id above 32,767 cannot be stored in
                ' this layout.
                c = New DataColumn("user_id", System.Type.GetType("System.Int16"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_startfrom", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_office", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_alwd", System.Type.GetType("System.String"))
                c.MaxLength = 3
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_startfrom", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_office", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' emplr_name and emplr_desig allow 50 characters each; emplr_addrs allows 200.
                c = New DataColumn("emplr_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("emplr_desig", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("emplr_addrs", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "WO_II" Then

                ' Every column here accepts DBNull. category_id and weekday_no are Int16, range
                ' -32,768 to 32,767.
                c = New DataColumn("date_apply", System.Type.GetType("System.DateTime"))
                ' date_apply is a nullable DateTime.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("category_id", System.Type.GetType("System.Int16"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' weeklyoff_status allows 30 characters and day_status 20.
                c = New DataColumn("weeklyoff_status", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 30
                dtMaster.Columns.Add(c)

                c = New DataColumn("day_status", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

                ' weekday_no is Int16. The layout does not limit its range beyond that type.
                c = New DataColumn("weekday_no", System.Type.GetType("System.Int16"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "LEAVE_ENTRY" Or strFrmType.ToUpper = "UPDATE_EMP_LEAVE" Or strFrmType.ToUpper = "COMPOFF_ENTRY" Then

                ' Shared by LEAVE_ENTRY, UPDATE_EMP_LEAVE and COMPOFF_ENTRY. id, employee_id and
                ' leave_id reject DBNull. leave_from and leave_till accept it.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required together with employee_id and leave_id.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("leave_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' leave_from and leave_till are not checked against each other by the table.
                c = New DataColumn("leave_from", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("leave_till", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' leave_status allows 20 characters.
                c = New DataColumn("leave_status", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

                ' taken and pre_taken are Decimal, so a fractional amount such as 0.5 is kept.
                c = New DataColumn("taken", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_approved holds at most 3 characters.
                c = New DataColumn("is_approved", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 3
                dtMaster.Columns.Add(c)

                ' approval_id is a nullable Int32.
                c = New DataColumn("approval_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' reason allows 100 characters and remarks 200.
                c = New DataColumn("reason", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                c = New DataColumn("pre_taken", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' start_time and end_time are nullable DateTime columns, so a full-day entry can
                ' leave them unset.
                c = New DataColumn("start_time", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("end_time", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Tran_id and backupemp_Id are nullable Int32 ids.
                c = New DataColumn("Tran_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("backupemp_Id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


            ElseIf strFrmType.ToUpper = "COMP_RULES" Then

                ' comp_id, rule_id and disp_pos are required. value is a String with no length
                ' limit.
                c = New DataColumn("comp_id", System.Type.GetType("System.Int32"))
                ' comp_id, rule_id and disp_pos together must be set on every row.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("rule_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' applied accepts DBNull here but not in the APP_RULES layout.
                c = New DataColumn("applied", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("value", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "SHIFT_SCHEDULE" Then

                ' Both columns must be set before Rows.Add.
                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                ' employee_id and roster_id are the layout's only columns.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("roster_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then

                ' All five columns reject DBNull, including the date range dt_start to dt_end.
                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("roster_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' The column is named intShiftId here. The other layouts call this value shift_id.
                c = New DataColumn("intShiftId", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' dt_start and dt_end are required but not compared, so a reversed range is
                ' accepted by the table.
                c = New DataColumn("dt_start", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("dt_end", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "EMP_LEAVE" Then

                ' employee_id and leave_id are required. opening, balance and carry_forward are
                ' Decimal. for_year is a DateTime, so a year is stored as a full date.
                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                ' employee_id and leave_id are both required.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("leave_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' opening, balance and carry_forward are nullable Decimal columns, so half days
                ' such as 1.5 are kept.
                c = New DataColumn("opening", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("balance", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("carry_forward", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' for_year is a nullable DateTime.
                c = New DataColumn("for_year", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' leave_group is a nullable Int32.
                c = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "ERNDED" Then

                ' month_date accepts DBNull, but employee_id and alw_id are required. The columns
                ' from alw_name on have no AllowDBNull line and accept DBNull.
                c = New DataColumn("month_date", System.Type.GetType("System.DateTime"))
                ' month_date may stay DBNull.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' alw_id is required together with employee_id.
                c = New DataColumn("alw_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("alw_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' alw_nature holds at most one character.
                c = New DataColumn("alw_nature", System.Type.GetType("System.String"))
                c.MaxLength = 1
                dtMaster.Columns.Add(c)

                ' calc_type allows 20 characters and accepts DBNull.
                c = New DataColumn("calc_type", System.Type.GetType("System.String"))
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

                ' alw_amount and alw_value are Decimal and accept DBNull because neither sets
                ' AllowDBNull.
                c = New DataColumn("alw_amount", System.Type.GetType("System.Decimal"))
                dtMaster.Columns.Add(c)

                c = New DataColumn("alw_value", System.Type.GetType("System.Decimal"))
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "TEMPLATE_MST" Then

                ' GetType(Integer) gives the same System.Int32 type as
                ' System.Type.GetType("System.Int32") used elsewhere. No string column in this
                ' layout has a length limit.
                c = New DataColumn("id", GetType(Integer))
                ' id is required in this layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name is required and has no length limit in this layout.
                c = New DataColumn("name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' from_date and to_date are nullable DateTime columns.
                c = New DataColumn("from_date", GetType(DateTime))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("to_date", GetType(DateTime))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' template_details and remarks have no MaxLength, so text of any length fits.
                c = New DataColumn("template_details", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "EMAILCONFIQ" Then

                ' Every column except is_default rejects DBNull. smtp_port is Int32.
                c = New DataColumn("id", GetType(Integer))
                ' id is required in this layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' sender, mformat, host, username, password, fromAdress and smtp_server are
                ' required Strings with no length limit.
                c = New DataColumn("sender", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("mformat", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("host", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("username", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("password", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("fromAdress", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("smtp_server", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' smtp_port is a required Int32, so a port such as 587 is stored as a number.
                c = New DataColumn("smtp_port", GetType(Integer))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' is_default is the only nullable column and holds at most 3 characters.
                c = New DataColumn("is_default", GetType(String))
                c.AllowDBNull = True
                c.MaxLength = 3
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "APP_RULES" Then

                ' Unlike COMP_RULES, applied here rejects DBNull.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' The app-rules layout has id, disp_pos, applied and name required; only value
                ' accepts DBNull.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("applied", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' name is required and has no length limit.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' value is a String with no length limit, as in the COMP_RULES layout.
                c = New DataColumn("value", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "TEMPLATE" Then
                ' Every column rejects DBNull, remarks included, so a row with no remark needs an
                ' empty string there.
                c = New DataColumn("id", GetType(Integer))
                ' id is required in the template layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' short_name, Process_name, Template_tag and Process_tag are required here. The
                ' SMSCONFIQ layout has the same names but lets them stay DBNull.
                c = New DataColumn("short_name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Process_name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Template_tag", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Process_tag", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' mailheader is required and has no length limit.
                c = New DataColumn("mailheader", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SMSCONFIQ" Then

                ' Only id and name are required; the rest accept DBNull.
                c = New DataColumn("id", GetType(Integer))
                ' id is required in the SMS configuration layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("short_name", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Process_name", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Template_tag", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Process_tag", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' Authentication_tag exists only in this layout.
                c = New DataColumn("Authentication_tag", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' sms_body is a String with no MaxLength, so long message text fits.
                c = New DataColumn("sms_body", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SMSAPI" Then

                ' Only id and name are required; the rest accept DBNull.
                c = New DataColumn("id", GetType(Integer))
                ' id is required in the SMS API layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("short_name", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' api and message are Strings with no length limit.
                c = New DataColumn("api", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("message", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "TRANSACTION_LOG" Then
                ' sno accepts DBNull. tran_id, user_id, tran_type, button_name, form_name and
                ' tran_date are required. No column here has a length limit.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' tran_id and user_id are required Int32 ids.
                c = New DataColumn("tran_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("user_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tran_type, button_name and form_name are required Strings with no length limit.
                c = New DataColumn("tran_type", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("button_name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("form_name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tran_date is a required DateTime.
                c = New DataColumn("tran_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)


                ' status and exception are nullable Strings with no length limit, so a long
                ' message fits.
                c = New DataColumn("status", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("exception", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' computer_name and cpu_id are nullable Strings.
                c = New DataColumn("computer_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("cpu_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' master_id is a nullable Int32.
                c = New DataColumn("master_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "REPORTTEMPLATE" Then

                ' Only Remarks accepts DBNull. Header and Subheader must be set.
                c = New DataColumn("template_id", GetType(Integer))
                ' The id column here is named template_id, not id.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' The capitalised names Name, SortName, Remarks, Header and Subheader are kept.
                ' Lookup still finds them case-insensitively.
                c = New DataColumn("Name", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("SortName", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' Report_type is required and has no length limit.
                c = New DataColumn("Report_type", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Remarks", GetType(String))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("Header", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Subheader", GetType(String))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "BANKMST" Then

                ' Bank layout. id, bank_name, disp_name and ifsc_code reject DBNull; the other
                ' columns accept it.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the bank layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' bank_name and disp_name each allow 100 characters and are both required.
                c = New DataColumn("bank_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' ifsc_code is required here and allows 50 characters.
                c = New DataColumn("ifsc_code", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' account_no allows 100 characters.
                c = New DataColumn("account_no", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bank_add allows 200 characters.
                c = New DataColumn("bank_add", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' country_id, state_id and city_id are nullable Int32 columns, matching EMPMST
                ' rather than BRANCH.
                c = New DataColumn("country_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("state_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("city_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pin_code", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bank_phone_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bank_email allows 50 characters, while branch_email in the BRANCH layout allows
                ' 100.
                c = New DataColumn("bank_email", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bank_website", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' contact_name allows 100 characters and contact_add 200.
                c = New DataColumn("contact_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("contact_add", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' contact_mobile_no and contact_email allow 50 characters each.
                c = New DataColumn("contact_mobile_no", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("contact_email", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is a nullable Int32 here.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SLABMST" Then

                ' id and name are required. max_amt is Int32, so only whole amounts fit.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the slab layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name allows only 30 characters here.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("max_amt", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' calc_mode, calc_type and ded_type are Strings of up to 30 characters.
                c = New DataColumn("calc_mode", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("calc_type", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ded_type", System.Type.GetType("System.String"))
                c.MaxLength = 30
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' formula_txt allows 200 characters and formula_id 100. PTMST uses 100 for both.
                c = New DataColumn("formula_txt", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("formula_id", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "E" Or strFrmType.ToUpper = "D" Then

                ' One layout for tags "E" and "D". Fourteen columns reject DBNull: id, disp_pos,
                ' name, tag_type, mode_of_payment, show_in_ctc, esic_applicable,
                ' taxable_applicable, bonus_applicable, gratuity_applicable, is_active, remarks,
                ' encashable_applicable and show_in_payscale. tds_applicable and pf_applicable
                ' accept DBNull.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' disp_pos is a required Int32.
                c = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' tag_type allows 100 characters here, five times the 20 allowed in the DEPARTMENT
                ' layout.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' calculation_base and calculation_style allow 100 characters each and may stay
                ' DBNull.
                c = New DataColumn("calculation_base", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("calculation_style", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' on_heads takes up to 500 characters, the longest limit in this layout.
                c = New DataColumn("on_heads", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 500
                dtMaster.Columns.Add(c)


                ' percentage_value is Decimal, so a value such as 12.5 is kept as given.
                c = New DataColumn("percentage_value", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' every_month allows 20 characters.
                c = New DataColumn("every_month", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)


                ' mode_of_payment is required here, unlike in EMPMST.
                c = New DataColumn("mode_of_payment", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' show_in_ctc is a required String of up to 100 characters, not a Boolean.
                c = New DataColumn("show_in_ctc", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' round_off is a String of up to 100 characters here but an Int32 in the OTMST and
                ' EMP_OT layouts.
                c = New DataColumn("round_off", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' tds_applicable and pf_applicable may stay DBNull, unlike the other _applicable
                ' columns.
                c = New DataColumn("tds_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("pf_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' esic_applicable, taxable_applicable, bonus_applicable and gratuity_applicable
                ' are required 50-character Strings.
                c = New DataColumn("esic_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("taxable_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("bonus_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("gratuity_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' formula_id allows 50 characters here, against 200 in OTMST.
                c = New DataColumn("formula_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' is_active is required in this layout.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' The cdate, mdate, cuser and muser group accepts DBNull here, as elsewhere.
                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' remarks is required here, so a row with no remark needs an empty string.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)


                ' encashable_applicable and show_in_payscale are required 50-character Strings.
                c = New DataColumn("encashable_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("show_in_payscale", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "OTMST" Then
                ' ot_id, is_active and remarks reject DBNull; the rest accept it.
                c = New DataColumn("ot_id", System.Type.GetType("System.Int32"))
                ' ot_id is required; ot_name and the following columns may stay DBNull.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("ot_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' app_date is a nullable DateTime.
                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("calc_mode", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' pay_rate is Decimal, so a rate such as 1.5 is kept as given.
                c = New DataColumn("pay_rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' max_ot_alwd is a nullable Int32.
                c = New DataColumn("max_ot_alwd", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' round_off is Int32 here, while E/D and ARREARS type it as a 100-character
                ' String.
                c = New DataColumn("round_off", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' round_type allows 50 characters.
                c = New DataColumn("round_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' is_show and is_esic are nullable Int32 values, not Booleans.
                c = New DataColumn("is_show", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_esic", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' formula and formula_id both allow 200 characters.
                c = New DataColumn("formula", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("formula_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                ' is_active is required in this layout.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' remarks is required and allows 200 characters.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                ' ot_wages is Int32 in this layout but Decimal in EMP_OT, so only whole numbers
                ' fit here.
                c = New DataColumn("ot_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' ot_as_shift_hrs is a nullable Int32.
                c = New DataColumn("ot_as_shift_hrs", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "EMP_OT" Then
                ' emp_id and is_active are required; ot_id accepts DBNull.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' ot_id may stay DBNull here but is required in OTMST.
                c = New DataColumn("ot_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ot_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("calc_mode", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' pay_rate is Decimal here too.
                c = New DataColumn("pay_rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("max_ot_alwd", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("round_off", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("round_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("formula", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("formula_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_show", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_esic", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' is_calday and is_fxd are nullable Int32 values, and fxd_days is a nullable Int32
                ' count.
                c = New DataColumn("is_calday", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_fxd", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("fxd_days", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is required in this layout.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ot_grp_id is a nullable Int32, the same type as in EMPMST.
                c = New DataColumn("ot_grp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' ot_wages is Decimal here, so 125.75 is kept, whereas OTMST's Int32 ot_wages
                ' would not hold it.
                c = New DataColumn("ot_wages", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ot_as_shift_hrs", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "ESIC" Then

                ' esic_id and remarks are required. employee_contr and employer_contr are Decimal,
                ' while the two roundoff columns are Strings of up to 50 characters.
                c = New DataColumn("esic_id", System.Type.GetType("System.Int32"))
                ' esic_id is required in this layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' esic_name allows 50 characters.
                c = New DataColumn("esic_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' esic_wageslimit is Int32, so only a whole amount fits.
                c = New DataColumn("esic_wageslimit", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' employee_contr and employer_contr are Decimal, so a rate such as 0.75 is kept.
                c = New DataColumn("employee_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' roundoff_ee and roundoff_er are Strings of up to 50 characters.
                c = New DataColumn("roundoff_ee", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("employer_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("roundoff_er", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' remarks is required here.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "EMP_ESIC" Then

                ' emp_id, esic_id, esic_dispensary, esi_alwd and esi_no reject DBNull.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                ' emp_id and esic_id are required Int32 ids.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' esic_start_date is a nullable DateTime.
                c = New DataColumn("esic_start_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ee_wages and er_wages are nullable Int32 columns.
                c = New DataColumn("ee_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("er_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ee_contr and er_contr are nullable Decimal columns, alongside the separately
                ' named employee_contr and employer_contr below.
                c = New DataColumn("ee_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("er_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' esic_dispensary is required and allows 100 characters.
                c = New DataColumn("esic_dispensary", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' esic_wageslimit is Int32, as in the ESIC layout.
                c = New DataColumn("esic_wageslimit", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("employee_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("roundoff_ee", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("employer_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("roundoff_er", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' esi_alwd takes up to 100 characters here, against 3 in the EMPMST layout.
                c = New DataColumn("esi_alwd", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("esi_no", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' ValidUpto is a nullable DateTime, the same as in the EMP_PF layout.
                c = New DataColumn("ValidUpto", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "PF" Then

                ' pf_id, is_active and remarks reject DBNull. ac01, ac10, ac2, emplr_contr, ac21
                ' and ac22 are Decimal.
                c = New DataColumn("pf_id", System.Type.GetType("System.Int32"))
                ' pf_id is required in the PF layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_appldate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pf_office allows 100 characters.
                c = New DataColumn("pf_office", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' pension_wages and pension_amount are nullable Int32 columns.
                c = New DataColumn("pension_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pension_amount", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ac01, ac10 and ac2 are Decimal.
                c = New DataColumn("ac01", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac10", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac2", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("emplr_contr", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac21", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("ac22", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pf_roundoff, wages_ac21, ac2_amt_base and ac22_amt_base are Strings of up to 100
                ' characters.
                c = New DataColumn("pf_roundoff", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("wages_ac21", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac2_amt_base", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac22_amt_base", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' pf_emp_wages and pf_employer_wages are nullable Int32 columns.
                c = New DataColumn("pf_emp_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_employer_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' PF_Form12A_Data allows 100 characters.
                c = New DataColumn("PF_Form12A_Data", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' MIN_AMT_AC2, MIN_AMT_AC22 and epf_calc are nullable Int32 columns.
                c = New DataColumn("MIN_AMT_AC2", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("MIN_AMT_AC22", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("epf_calc", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is required here.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' remarks is required and allows 200 characters.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)


            ElseIf strFrmType.ToUpper = "EMP_PF" Then

                ' emp_id, pf_id and is_active reject DBNull; the rest accept it.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                ' emp_id and pf_id are both required.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' pension_status allows 50 characters.
                c = New DataColumn("pension_status", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' vpf is a nullable Int32.
                c = New DataColumn("vpf", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pension_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_emp_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_employer_wages", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pension_amount", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac01", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac10", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac2", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' This layout names its employer column emplr_contr_ac01, whereas the PF layout
                ' calls it emplr_contr. Copying between them needs the two names mapped.
                c = New DataColumn("emplr_contr_ac01", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("ac21", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("ac22", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_roundoff", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("wages_ac21", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac2_amt_base", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("ac22_amt_base", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("PF_Form12A_Data", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("MIN_AMT_AC2", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("MIN_AMT_AC22", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("epf_calc", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is required in the EMP_PF layout too.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' pf_alwd and pf_no have no MaxLength in this layout, unlike their EMPMST
                ' namesakes.
                c = New DataColumn("pf_alwd", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("pf_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' app_date_pension is a nullable DateTime separate from app_date above.
                c = New DataColumn("app_date_pension", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' uan_no holds at most 12 characters. A 13-character value raises
                ' ArgumentException when assigned.
                c = New DataColumn("uan_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 12
                dtMaster.Columns.Add(c)

                ' ValidUpto is a nullable DateTime.
                c = New DataColumn("ValidUpto", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "BONUS" Then

                ' bon_id and remarks reject DBNull. max_bon_amnt is Decimal here but Int32 in
                ' EMP_BONUS.
                c = New DataColumn("bon_id", System.Type.GetType("System.Int32"))
                ' bon_id is required here but accepts DBNull in EMP_BONUS.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' bon_name has no MaxLength here but 100 in EMP_BONUS.
                c = New DataColumn("bon_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("min_workdays", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bon_calcmode has no length limit here but 50 in EMP_BONUS.
                c = New DataColumn("bon_calcmode", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' if_perc is Decimal in both bonus layouts.
                c = New DataColumn("if_perc", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' wages_bon is a nullable Int32.
                c = New DataColumn("wages_bon", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("max_bon_amnt", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' This layout spells the column bon_arrrear, while EMP_BONUS has bon_arrear. Code
                ' reading it by name must use the spelling of the layout it holds.
                c = New DataColumn("bon_arrrear", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' cross_arrear is a nullable Int32, the same in both bonus layouts.
                c = New DataColumn("cross_arrear", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' remarks is required in this layout.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                ' pay_month and start_month are nullable DateTime columns with no counterparts in
                ' EMP_BONUS.
                c = New DataColumn("pay_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("start_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "EMP_BONUS" Then

                ' emp_id is the only required column in this layout; every other column accepts
                ' DBNull.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("bon_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bon_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("min_workdays", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bon_calcmode allows 50 characters here.
                c = New DataColumn("bon_calcmode", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("if_perc", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("wages_bon", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' max_bon_amnt is Int32 here, so the Decimal value 1500.50 from the BONUS layout
                ' does not fit as given.
                c = New DataColumn("max_bon_amnt", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' The column is spelled bon_arrear here, not bon_arrrear as in BONUS.
                c = New DataColumn("bon_arrear", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cross_arrear", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bonus_alwd allows 50 characters here but only 3 in EMPMST.
                c = New DataColumn("bonus_alwd", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' bonus_grp_id is a nullable Int32, as in EMPMST.
                c = New DataColumn("bonus_grp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "ARREARS" Then

                ' id, name, app_date, calc_esi, is_taxable, calc_bonus, calc_gratuity and remarks
                ' reject DBNull. allow_id is a String of up to 20 characters, not an Int32.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the arrears layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name allows 100 characters and is required.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' allow_name allows 200 characters.
                c = New DataColumn("allow_name", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                c = New DataColumn("allow_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

                ' app_date is required here.
                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tds_applicable and calc_pf accept DBNull.
                c = New DataColumn("tds_applicable", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("calc_pf", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                ' calc_esi, is_taxable, calc_bonus and calc_gratuity are required 50-character
                ' Strings.
                c = New DataColumn("calc_esi", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_taxable", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("calc_bonus", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)


                c = New DataColumn("calc_gratuity", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' round_off is a 100-character String.
                c = New DataColumn("round_off", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is a nullable Int32 here.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "GRATMST" Then

                ' id, name, app_date and remarks reject DBNull; the rest accept it.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the gratuity layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' app_date is required.
                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' days_for_calc is a nullable Int32.
                c = New DataColumn("days_for_calc", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' min_eligible and max_eligible are nullable Int32 columns. The table does not
                ' compare them.
                c = New DataColumn("min_eligible", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("max_eligible", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)
                ' max_amtpayable is Decimal and comes after remarks.
                c = New DataColumn("max_amtpayable", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "PTMST" Then

                ' id, name, calc_mode and remarks reject DBNull; the rest accept it.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the PT layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' pt_reg_no allows 100 characters.
                c = New DataColumn("pt_reg_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' state_id is a nullable Int32.
                c = New DataColumn("state_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' ded_on allows 100 characters.
                c = New DataColumn("ded_on", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)
                ' calc_mode is required here, unlike in SLABMST.
                c = New DataColumn("calc_mode", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 100
                dtMaster.Columns.Add(c)
                ' ded_type, add_ded_type and calc_base are 100-character Strings.
                c = New DataColumn("ded_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)
                c = New DataColumn("add_ded_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)
                c = New DataColumn("calc_base", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' xmpt_4_handicap allows 100 characters.
                c = New DataColumn("xmpt_4_handicap", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                ' formula_txt and formula_id allow 100 characters each.
                c = New DataColumn("formula_txt", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)

                c = New DataColumn("formula_id", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 100
                dtMaster.Columns.Add(c)


                ' add_month is a nullable DateTime.
                c = New DataColumn("add_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' max_yr_ded is Decimal.
                c = New DataColumn("max_yr_ded", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' remarks is required in the PT layout.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "REIMBURSE" Then

                ' id, name, disp_name, max_amount and remarks reject DBNull. max_amount is Int32,
                ' so only whole amounts fit.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the reimbursement layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' name and disp_name allow 50 characters each.
                c = New DataColumn("name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' app_date may stay DBNull here, while max_amount below is required.
                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' max_amount is a required Int32 and caps at 2,147,483,647.
                c = New DataColumn("max_amount", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' remarks is required here.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "NOMINEE_ADD" Then

                ' Only emp_id rejects DBNull. The _n and _g columns form two parallel sets of
                ' name, gender, address, country, state, city, pin, phone and email. remarks
                ' accepts DBNull here, unlike in most other layouts.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                ' sno accepts DBNull in the nominee layout.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' emp_id is required; every other column in the nominee layout accepts DBNull.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' app_date is a nullable DateTime.
                c = New DataColumn("app_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' name_n allows 100 characters, the same as name_g.
                c = New DataColumn("name_n", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' gender_n and gender_g each allow 20 characters.
                c = New DataColumn("gender_n", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' dob is a nullable DateTime.
                c = New DataColumn("dob", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' relationship_id is a nullable Int32.
                c = New DataColumn("relationship_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' add_n and add_g each allow 200 characters.
                c = New DataColumn("add_n", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' country_id_n, state_id_n and city_id_n are nullable Int32 columns, matching the
                ' _g set.
                c = New DataColumn("country_id_n", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("state_id_n", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("city_id_n", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' pin_code_n allows 20 characters.
                c = New DataColumn("pin_code_n", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' phone_no_n and email_n allow 50 characters each.
                c = New DataColumn("phone_no_n", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("email_n", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' status allows 50 characters.
                c = New DataColumn("status", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' name_g starts the second parallel set.
                c = New DataColumn("name_g", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("gender_g", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("add_g", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' country_id_g, state_id_g and city_id_g are nullable Int32 columns.
                c = New DataColumn("country_id_g", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("state_id_g", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("city_id_g", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' pin_code_g allows 20 characters.
                c = New DataColumn("pin_code_g", System.Type.GetType("System.String"))
                c.MaxLength = 20
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' phone_no_g and email_g allow 50 characters each.
                c = New DataColumn("phone_no_g", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                c = New DataColumn("email_g", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)


                ' pf_per, esic_per and pension_per are Decimal, so fractional values such as 33.33
                ' are kept.
                c = New DataColumn("is_pf", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pf_per", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_esic", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("esic_per", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_pension", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("pension_per", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_active is a nullable Int32.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' is_nominee is a nullable Int32 and is the last column of this layout.
                c = New DataColumn("is_nominee", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
            ElseIf strFrmType.ToUpper = "ADVANCEPAYMENT" Or strFrmType.ToUpper = "LOANPAYMENT" Then

                ' Shared by ADVANCEPAYMENT and LOANPAYMENT. sno, tran_id, emp_id, tran_date,
                ' installment, tot_installment and approval_id reject DBNull. The columns without
                ' an AllowDBNull line accept it.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                ' sno is required in this layout, unlike the nullable sno in ADVANCESCHEDULE.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tran_id is a required Int32.
                c = New DataColumn("tran_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' emp_id and tran_date are required.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("tran_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' installment and tot_installment are required Int32 columns. The table does not
                ' check that installment is at most tot_installment.
                c = New DataColumn("installment", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("tot_installment", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' receipt_amt, pending_amt and amount are Int32 and take whole amounts only.
                ' interest_rate, interest_amt and amt_receivable below are Decimal.
                c = New DataColumn("receipt_amt", System.Type.GetType("System.Int32"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("pending_amt", System.Type.GetType("System.Int32"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("amount", System.Type.GetType("System.Int32"))
                dtMaster.Columns.Add(c)
                ' ded_start is a DateTime that accepts DBNull.
                c = New DataColumn("ded_start", System.Type.GetType("System.DateTime"))
                dtMaster.Columns.Add(c)
                ' tag_type allows 100 characters.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 100
                dtMaster.Columns.Add(c)


                ' loan_type_id is an Int32 that accepts DBNull.
                c = New DataColumn("loan_type_id", System.Type.GetType("System.Int32"))
                dtMaster.Columns.Add(c)

                ' interest_rate, interest_amt and amt_receivable are Decimal.
                c = New DataColumn("interest_rate", System.Type.GetType("System.Decimal"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("interest_amt", System.Type.GetType("System.Decimal"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("amt_receivable", System.Type.GetType("System.Decimal"))
                dtMaster.Columns.Add(c)
                ' approval_id is required here.
                c = New DataColumn("approval_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' cdate, mdate, cuser and muser have no AllowDBNull line and accept DBNull.
                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                dtMaster.Columns.Add(c)
                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                dtMaster.Columns.Add(c)
                ' remarks allows 200 characters.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "ESIC_CHALLAN" Then

                ' id accepts DBNull in this layout. month_dt and comp_id are required.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id accepts DBNull here, unlike the id in most other layouts.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' month_dt is a required DateTime.
                c = New DataColumn("month_dt", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' comp_id is required.
                c = New DataColumn("comp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' pay_type allows 20 characters.
                c = New DataColumn("pay_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

                ' cheque_no is Int32, so leading zeros are not kept ("000123" becomes 123), and a
                ' number above 2,147,483,647 does not fit.
                c = New DataColumn("cheque_no", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' cheque_dt and pay_dt are nullable DateTime columns.
                c = New DataColumn("cheque_dt", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' bank_submit_id and bank_drawn_id are nullable Int32 ids.
                c = New DataColumn("bank_submit_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("bank_drawn_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' name_depositr allows 50 characters.
                c = New DataColumn("name_depositr", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("pay_dt", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' tag_type allows 20 characters.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 20
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "EMP_KYC" Then


                ' emp_id and doc_type are required. doc_image is a Byte[] column and holds raw
                ' bytes.
                c = New DataColumn("sno", System.Type.GetType("System.Int32"))
                ' sno may stay DBNull.
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' emp_id is required in the KYC layout.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' doc_type is required and allows 50 characters.
                c = New DataColumn("doc_type", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' doc_no, name_on_doc and ifsc_kyc allow 50 characters each.
                c = New DataColumn("doc_no", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("name_on_doc", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("ifsc_kyc", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' expiry_dt is a nullable DateTime.
                c = New DataColumn("expiry_dt", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' edu_qual allows 50 characters.
                c = New DataColumn("edu_qual", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                ' is_handicap and is_intl_wrkr are nullable Int32 values, not Booleans.
                c = New DataColumn("is_handicap", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' handicap_type allows 50 characters.
                c = New DataColumn("handicap_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 50
                dtMaster.Columns.Add(c)

                c = New DataColumn("is_intl_wrkr", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("doc_image", System.Type.GetType("System.Byte[]"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "FIN_YEAR" Then

                ' id, year_name, tag_type, remarks and assessment_year reject DBNull. start_date
                ' and end_date accept it.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the financial-year layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' year_name is required and allows 50 characters.
                c = New DataColumn("year_name", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' start_date and end_date accept DBNull.
                c = New DataColumn("start_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("end_date", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' tag_type allows 200 characters here, the largest tag_type limit in these
                ' layouts.
                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' remarks is required.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' is_active is a nullable Int32.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' assessment_year is a required String of up to 50 characters, not a DateTime.
                c = New DataColumn("assessment_year", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "TDS_SLAB" Then

                ' Every column rejects DBNull except min_amt, which has no AllowDBNull line, and
                ' the four cdate, mdate, cuser and muser columns.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the TDS slab layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' date_apply is a required DateTime.
                c = New DataColumn("date_apply", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' fin_year is a required Int32.
                c = New DataColumn("fin_year", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' tax_category is required and allows 50 characters.
                c = New DataColumn("tax_category", System.Type.GetType("System.String"))
                c.MaxLength = 50
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' min_amt is Decimal and may stay DBNull.
                c = New DataColumn("min_amt", System.Type.GetType("System.Decimal"))
                dtMaster.Columns.Add(c)
                ' max_amt is a required Decimal.
                c = New DataColumn("max_amt", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' tax_rate, base_tax_amt, sur_exampt_rate, sur_rate, edu_cess_rate and
                ' add_Cess_Rate are required Decimal columns.
                c = New DataColumn("tax_rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("base_tax_amt", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("sur_exampt_rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("sur_rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("edu_cess_rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("add_Cess_Rate", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                ' std and for_next_base are required Decimal columns.
                c = New DataColumn("std", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)
                c = New DataColumn("for_next_base", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' is_active is required here.
                c = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "SAVING_INVESTMENT" Then

                ' Every column here rejects DBNull, and no string column has a length limit.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' p_id and fin_year are required Int32 columns.
                c = New DataColumn("p_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("fin_year", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' alw_nature has no length limit here but is limited to 1 character in the ERNDED
                ' layout.
                c = New DataColumn("alw_nature", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' SecName is a required String with no length limit.
                c = New DataColumn("SecName", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' MinLimit and MaxLimit are required Decimal columns. The table does not compare
                ' them.
                c = New DataColumn("MinLimit", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("MaxLimit", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' MinCacMode, MaxCacMode and LeastMost are required Strings.
                c = New DataColumn("MinCacMode", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("MaxCacMode", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("LeastMost", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' disp_pos is a required Int32.
                c = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' parent_type and section_no are required Strings.
                c = New DataColumn("parent_type", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("section_no", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' Level is a required Int32.
                c = New DataColumn("Level", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "PERQUSITIS_MST" Then

                ' Every column rejects DBNull. Rate is a String column, not a number.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' fin_year is a required Int32.
                c = New DataColumn("fin_year", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' Grp_name allows 100 characters.
                c = New DataColumn("Grp_name", System.Type.GetType("System.String"))
                c.MaxLength = 100
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' PerkName allows 200 characters.
                c = New DataColumn("PerkName", System.Type.GetType("System.String"))
                c.MaxLength = 200
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' Calctype and Formula are required Strings with no length limit.
                c = New DataColumn("Calctype", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Rate", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("Formula", System.Type.GetType("System.String"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' disp_pos is a required Int32.
                c = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "CALC_MONTH" Then

                ' id, att_month, IsCalcMonth and IsCalcSalary reject DBNull.
                c = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' id is required in the calculation-month layout.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' att_month is a required DateTime.
                c = New DataColumn("att_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' IsCalcMonth is a required Int32.
                c = New DataColumn("IsCalcMonth", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' cdate, cuser, mdate and muser come in a different order here than in most
                ' layouts. Code that reads by name is unaffected, but code that reads by position
                ' is not.
                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' IsCalcSalary is required and is the last column.
                c = New DataColumn("IsCalcSalary", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "LEAVE_ENCASHMENT" Or strFrmType.ToUpper = "COMPOFF_ENCASH" Then

                ' Shared by LEAVE_ENCASHMENT and COMPOFF_ENCASH. sno_id, emp_id and leave_id are
                ' required. pre_taken and encash_days are Decimal, so a value such as 1.5 is kept.
                c = New DataColumn("sno_id", System.Type.GetType("System.Int32"))
                ' sno_id is required here, unlike the nullable sno in other layouts.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' emp_id and leave_id are required.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                c = New DataColumn("leave_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' att_month and for_year are nullable DateTime columns.
                c = New DataColumn("att_month", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("for_year", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' pre_taken is Decimal.
                c = New DataColumn("pre_taken", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' encash_days is Decimal.
                c = New DataColumn("encash_days", System.Type.GetType("System.Decimal"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                ' approval_id is a nullable Int32.
                c = New DataColumn("approval_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' remarks accepts DBNull here.
                c = New DataColumn("remarks", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                ' leave_group is a nullable Int32.
                c = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)
                c = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("muser", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' leave_tag allows 200 characters.
                c = New DataColumn("leave_tag", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                c.MaxLength = 200
                dtMaster.Columns.Add(c)

                ' tran_id is a nullable Int32.
                c = New DataColumn("tran_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            ElseIf strFrmType.ToUpper = "EMP_DETAIL" Then

                ' Only emp_id rejects DBNull. tag_type has no length limit.
                c = New DataColumn("emp_id", System.Type.GetType("System.Int32"))
                ' emp_id is required.
                c.AllowDBNull = False
                dtMaster.Columns.Add(c)

                ' old_id and new_id are nullable Int32 ids.
                c = New DataColumn("old_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("new_id", System.Type.GetType("System.Int32"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' valid_from is a nullable DateTime.
                c = New DataColumn("valid_from", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                c = New DataColumn("tag_type", System.Type.GetType("System.String"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

                ' cdate is a nullable DateTime.
                c = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                c.AllowDBNull = True
                dtMaster.Columns.Add(c)

            End If
            ' Returned even when no branch matched, in which case "Master_info" has no columns.
            Return ds
        Catch ex As Exception
            ' Because a runtime exception raised while building columns has no InnerException, the
            ' rewrapped exception carries only the message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the data layer's Boolean unchanged. A failure raised there arrives as an exception,
    ''' not as False.
    ''' </summary>
    Public Function AddMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        ' The DataSet goes to the data layer as is, with no check here that its table or columns
        ' match GetNewMasterDS.
        Try
            Return objDALCommonMaster.AddMaster(Master, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The string is passed through unchanged.
    ''' </summary>
    Public Function Create_StaticTableOracle(ByVal strval As String) As Boolean
        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.Create_StaticTableOracle(strval)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
#Region "CREATING_NEW_TABLE_FROM_EXISTING_ANOTHER_TABLE"
    ''' <summary>
    ''' Both table names are passed through unchanged and are not checked here.
    ''' </summary>
    Public Function Create_TableOraFromExistingTable(ByVal strNewtableName As String, ByVal strExistingtableName As String) As Boolean
        Try

            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.Create_TableOraFromExistingTable(strNewtableName, strExistingtableName)

        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try

    End Function

#End Region

    ''' <summary>
    ''' The DataSet is passed through without a check here.
    ''' </summary>
    Public Function UpdateMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' The data layer's Boolean is returned unchanged.
            Return objDALCommonMaster.UpdateMaster(Master, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' dt_Applicable left out arrives as DateTime.MinValue, and Master_Id2 left out arrives as 0.
    ''' </summary>
    Public Function DeleteMaster(ByVal Master_Id As Integer, Optional ByVal dt_Applicable As DateTime = Nothing, Optional ByVal Master_Id2 As Integer = 0, Optional ByVal strDbType As String = "SQL") As Boolean
        ' All four arguments go to the data layer in the order received.
        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.DeleteMaster(Master_Id, dt_Applicable, Master_Id2, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' intEmp_Id and strTag are passed through unchanged, and strTag is not checked against any
    ''' list here.
    ''' </summary>
    Public Function Delete_Allowance(ByVal intEmp_Id As Integer, strTag As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.Delete_Allowance(intEmp_Id, strTag, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' imageData is passed as the array reference, and strRemarks defaults to "".
    ''' </summary>
    Public Function AddImage(ByVal intId As Integer, ByVal imageData As Byte(), ByVal strType As String, Optional ByVal strRemarks As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.AddImage(intId, imageData, strType, strRemarks, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' intMasterId and strTag_Type select the image.
    ''' </summary>
    Public Function GetImage(ByVal intMasterId As Integer, ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The DataSet is returned as built by the data layer.
            Return objDALCommonMaster.GetImage(intMasterId, strTag_Type, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Only the tag type and database type are passed.
    ''' </summary>
    Public Function GetImage_All(ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The DataSet is returned as built.
            Return objDALCommonMaster.GetImage_All(strTag_Type, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' iRosterID and strEmpID are passed through unchanged; strEmpID is a String, not an Integer.
    ''' </summary>
    Public Function RosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The DataSet is returned as built.
            Return objDALCommonMaster.RosterAssignment(iRosterID, strEmpID, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' This is the only method in the class that returns a DataTable.
    ''' </summary>
    Public Function CheckRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            ' The DataTable is returned as built by the data layer.
            Return objDALCommonMaster.CheckRosterAssignment(iRosterID, strEmpID, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The same argument set as RosterAssignment, here for removing an assignment.
    ''' </summary>
    Public Function DeleteRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The DataSet is returned as built.
            Return objDALCommonMaster.DeleteRosterAssignment(iRosterID, strEmpID, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' strError is set to the exception text before the rethrow, so a caller that catches sees the
    ''' same text in strError and in Message. All three arguments are ByRef, so the data layer can
    ''' replace the caller's query string, error text and DataSet.
    ''' </summary>
    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef ds As DataSet, Optional ByVal strDbType As String = "SQL")
        ' On success, strError holds whatever the data layer left in it.
        Try
            ' strQuery, strError and ds are passed ByRef, so changes the data layer makes to them
            ' are visible to the caller.
            objDALCommonMaster.ExecuteQuery(strQuery, strError, ds, strDbType)
        Catch Ex As Exception
            ' Set before the rethrow, so the caller's variable holds the message even though the
            ' method does not return normally.
            strError = Ex.Message
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' dateApp left out arrives as DateTime.MinValue, and strTag left out as an empty string.
    ''' </summary>
    Public Function Validate_Deletion(ByVal Master_Id As Integer, Optional strDbType As String = "SQL", Optional ByVal strTag As String = "", Optional ByVal dateApp As DateTime = Nothing) As String
        ' Master_Id, strDbType, strTag and dateApp go through in that order.
        Try
            ' The data layer's String is returned as is.
            Return objDALCommonMaster.Validate_Deletion(Master_Id, strDbType, strTag, dateApp)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The call goes to GetMaster_FldInfo, a differently named data-layer method.
    ''' </summary>
    Public Function GetMasterField(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The DataSet is returned as built.
            Return objDALCommonMaster.GetMaster_FldInfo(strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' strFldName is typed Object, so a value of any type is passed through unchanged.
    ''' </summary>
    Public Function UpdateBulkEmployee(ByVal intEmpId As Integer, ByVal strColnNme As String, ByVal strFldName As [Object], Optional ByVal strColLstName As String = "", Optional ByVal strLastNm As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        ' strColLstName and strLastNm default to "".
        Try
            ' All six arguments are passed in order.
            Return objDALCommonMaster.UpdateBulkEmployee(intEmpId, strColnNme, strFldName, strColLstName, strLastNm, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

#Region "Bulk POSTING IN TRANSACTION TABLES"

    ''' <summary>
    ''' oDataTable is ByRef, so the data layer can replace the caller's table variable.
    ''' </summary>
    Public Function BulkInsert_tran_Without_KeepIdentity(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String) As Boolean
        ' TableName and strQry are passed through unchanged.
        Try

            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.BulkInsert_tran_Without_KeepIdentity(oDataTable, TableName, strQry)

        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' type and strDbtype are passed through unchanged.
    ''' </summary>
    Public Function IsExistsScheduler(ByVal type As String, Optional strDbtype As String = "SQL") As Boolean

        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.IsExistsScheduler(type, strDbtype)

        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Integer first argument selects this overload over the other two of the same name.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal intReportID As Integer, ByVal dtApplyFrom As DateTime, ByVal strSaticTable As String, Optional ByVal strDbType As String = "SQL") As Integer
        ' This overload has no CInt, unlike the DateTime overload above.
        Try
            ' intReportID, dtApplyFrom and strSaticTable go through unchanged.
            Return objDALCommonMaster.Execute_StoredProcedure(intReportID, dtApplyFrom, strSaticTable, strDbType)

        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' The default database type here is "ACCESS", unlike the "SQL" default everywhere else in this
    ''' class. A caller that leaves it out gets "ACCESS" sent to the data layer.
    ''' </summary>
    Public Function Execute_Multiple_Tran(ByVal stQuery As String(), Optional ByVal strDbType As String = "ACCESS") As Boolean
        ' The array of query strings is passed as one argument.
        Try

            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.Execute_Multiple_Tran(stQuery, strDbType)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' strSql is passed through unchanged.
    ''' </summary>
    Public Function Execute_DML_Qry(ByVal strSql As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.Execute_DML_Qry(strSql, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' All four required arguments go through in order.
    ''' </summary>
    Public Function Execute_AutoReportCaller(ByVal intReportGroupID As Integer, ByVal dtApplyFrom As DateTime, ByVal strCaller As String, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The DataSet is returned as built.
            Return objDALCommonMaster.Execute_AutoReportCaller(intReportGroupID, dtApplyFrom, strCaller, strTag, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the data layer's "Master_info" table has any row. The result is kept in
    ''' IsAlrExists and returned after the Try. On the exception path the rethrow leaves the method
    ''' first, so False is never returned for a failure.
    ''' </summary>
    Public Function IsAlreadyApprovelName(ByVal Tag_Type As String, ByVal User_Type As String, ByVal Role_TYpe As String, ByVal intMasterId As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        ' Starts False and is changed only inside the Try.
        Dim IsAlrExists As Boolean = False
        Try
            ' Declared inside the Try, so it is not visible after the block.
            Dim dsMaster As DataSet = Nothing
            dsMaster = New DataSet()
            ' Tag_Type, User_Type, Role_TYpe, intMasterId and strDbType are passed in that order.
            dsMaster = objDALCommonMaster.GetApprovelByName(Tag_Type, User_Type, Role_TYpe, intMasterId, strDbType)
            ' Zero rows gives False; any positive count gives True.
            If dsMaster.Tables("Master_info").Rows.Count > 0 Then ' Already Names exists...
                IsAlrExists = True
            Else

                IsAlrExists = False
            End If

        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try

        ' Reached only when the Try completed without an exception.
        Return IsAlrExists

    End Function

    ''' <summary>
    ''' Same contract as the DataSet overload above, chosen when the third argument is a DataTable.
    ''' strError holds the exception text if the call fails.
    ''' </summary>
    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef dt As DataTable, Optional ByVal strDbType As String = "SQL")
        ' strError and dt are passed ByRef.
        Try
            ' The DataTable overload of the data-layer method is chosen by the type of dt.
            objDALCommonMaster.ExecuteQuery(strQuery, strError, dt, strDbType)
        Catch Ex As Exception
            ' Set before the rethrow.
            strError = Ex.Message
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Sub

    ''' <summary>
    ''' strTransction and strUsr default to Nothing.
    ''' </summary>
    Public Function GetLogMaster(ByVal strMaster As String, ByVal dt_from As DateTime, ByVal dt_till As DateTime, ByVal ML_Parameter As String, Optional ByVal strTransction As String = Nothing, Optional ByVal strUsr As String = Nothing, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' All seven arguments go through in order.
            Return objDALCommonMaster.GetLogMaster(strMaster, dt_from, dt_till, ML_Parameter, strTransction, strUsr, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' intGlobalUserID and strDbType are passed through unchanged.
    ''' </summary>
    Public Function LINQ(ByVal intGlobalUserID As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        ' Stays Nothing only if the data layer returns Nothing.
        Dim ds As DataSet = Nothing
        Try
            ' The data layer's DataSet is stored and returned after the Try.
            ds = objDALCommonMaster.LINQ(intGlobalUserID, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        ' Reached only when the call succeeded.
        Return ds
    End Function

#Region "VALIDATING NEGATIVE VALUE ALLLOWED IN EMP_LEAVE OR NOT"

    ''' <summary>
    ''' leave_group and leave_id are passed together with _strdbtype.
    ''' </summary>
    Public Function bln_Negative_Allowed(ByVal leave_group As Integer, ByVal leave_id As Integer, Optional _strdbtype As String = "SQL") As Boolean

        Try
            ' The data layer's Boolean is returned as is.
            Return objDALCommonMaster.bln_Negative_Allowed(leave_group, leave_id, _strdbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

#Region "ERP_ORACLE_TABLE"


    ''' <summary>
    ''' The date range is passed unchanged.
    ''' </summary>
    Public Function GetERPDataFromSQL(ByVal fromDate As DateTime, ByVal ToDate As DateTime, Optional ByVal strDbType As String = "SQL") As DataSet
        ' Stays Nothing only if the data layer returns Nothing.
        Dim ds As DataSet = Nothing
        Try
            ' The DataSet is stored and returned after the Try.
            ds = objDALCommonMaster.GetERPDataFromSQL(fromDate, ToDate, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        ' Reached only on success.
        Return ds
    End Function

    ''' <summary>
    ''' The default database type here is "ORACLE", not "SQL". The connection string and table name
    ''' are passed through unchanged.
    ''' </summary>
    Public Function GetERPDataFromORACLE(ByVal fromDate As DateTime, ByVal ToDate As DateTime, ByVal ORAConString As String, ByVal ORATableName As String, Optional ByVal strDbType As String = "ORACLE") As Boolean
        ' Starts False and is set only by the data-layer call.
        Dim blnResult As Boolean = False
        Try
            ' All five arguments go through in order.
            blnResult = objDALCommonMaster.GetERPDataFromORACLE(fromDate, ToDate, ORAConString, ORATableName, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

        ' Reached only on success.
        Return blnResult
    End Function

    ''' <summary>
    ''' oDataTable is ByRef, and ORAConString is passed unchanged.
    ''' </summary>
    Public Function BulkInsert_ERP_ORACLE(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String, ByVal ORAConString As String) As Boolean
        ' Starts False and is set only by the data-layer call.
        Dim blnResult As Boolean = False
        Try
            ' All four arguments go through in order.
            blnResult = objDALCommonMaster.BulkInsert_ERP_ORACLE(oDataTable, TableName, strQry, ORAConString)

        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try

        ' Reached only on success.
        Return blnResult
    End Function

#End Region
#Region "UPDATE_ALLOWANCE_COPY"

    ''' <summary>
    ''' This method has no Try block, and neither do the three below it. An exception from the data
    ''' layer reaches the caller with its original type instead of being rewrapped. The result
    ''' always equals the data layer's Boolean, because False returns False and anything else
    ''' returns True.
    ''' </summary>
    Public Function sub_ImportAccessToSql(pAccConnStr As String, G_ConMigrate As String) As Boolean
        ' The call goes to sub_Process, whose name differs from this method's.
        If objDALCommonMaster.sub_Process(pAccConnStr, G_ConMigrate) = False Then Return False
        ' Reached when the data layer returned True.
        Return True
    End Function

    ''' <summary>
    ''' ds_ExlData and pErrorMsg are ByRef, so the data layer can hand back the loaded data and an
    ''' error message through them.
    ''' </summary>
    Public Function func_GetExlData(ByVal pFileName As String, ByRef ds_ExlData As DataSet, ByRef pErrorMsg As String) As Boolean
        ' pFileName is passed through unchanged.
        If objDALCommonMaster.func_GetExlData(pFileName, ds_ExlData, pErrorMsg) = False Then Return False
        ' Reached when the data layer returned True.
        Return True
    End Function

    ''' <summary>
    ''' pErrorMessage and dt_IncorrectRecords are ByRef, so the data layer can hand back a message
    ''' and the rejected rows.
    ''' </summary>
    Public Function func_ValidateLeaveEntry(ByVal ds_ExlData As DataSet, pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        ' pstrDatabaseType is passed without a default.
        If objDALCommonMaster.func_ValidateLeaveEntry(ds_ExlData, pstrDatabaseType, pErrorMessage, dt_IncorrectRecords) = False Then Return False
        ' Reached when the data layer returned True.
        Return True
    End Function
    ''' <summary>
    ''' Same argument shape as func_ValidateLeaveEntry.
    ''' </summary>
    Public Function func_SaveExlDataInDB(ByVal ds_ExlData As DataSet, pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        ' The result is the data layer's Boolean.
        If objDALCommonMaster.func_SaveExlDataInDB(ds_ExlData, pstrDatabaseType, pErrorMessage, dt_IncorrectRecords) = False Then Return False
        ' Reached when the data layer returned True.
        Return True
    End Function
#End Region

    ''' <summary>
    ''' strDbType has no default here and must be given.
    ''' </summary>
    Public Function Validate_AppDate(ByVal Alw_ID As Integer, ByVal Emp_ID As Integer, ByVal Alw_name As String, ByVal strTag As String, ByVal strDbType As String) As String
        Try
            ' All five arguments go through in order.
            Return objDALCommonMaster.Validate_AppDate(Alw_ID, Emp_ID, Alw_name, strTag, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' strDbType has no default here and must be given.
    ''' </summary>
    Public Function InsertFromTableReturn(ByVal Master As DataTable, ByVal strDbType As String) As DataSet
        Try
            ' The DataTable is passed through and the returned DataSet is handed back as is.
            Return objDALCommonMaster.InsertFromTableReturn(Master, strDbType)
        Catch Ex As Exception
            Throw New Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Shared, so it needs no instance and no DALCommonMaster from this class, and it still works
    ''' after Dispose. With no Try, an exception reaches the caller with its original type.
    ''' </summary>
    Public Shared Function ExecuteCommandWithDataTable(ByVal processName As String, ByVal ConnectionString As String, ByVal params As List(Of KeyValuePair(Of String, Object))) As DataTable
        ' ConnectionString is supplied on each call, since no instance or constructor-held
        ' connection string is involved. params is a list of name-value pairs passed through
        ' unchanged.
        Return DALCommonMaster.ExecuteCommandWithDataTable(processName, ConnectionString, params)
    End Function
End Class
