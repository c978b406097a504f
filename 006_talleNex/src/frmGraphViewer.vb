' Shows a chart on a borderless, draggable form, either from a SQL string passed in or from an
' attendance or working-status query built here. The constructor stores the query, database type
' and flags, and Load fills the combos and draws the first chart. When filters are on, the
' company, branch and department combos are loaded from master tables that each get an extra "All"
' row with id 0. Get_Master_Id turns the chosen combo texts into ids, and Fill_HomeChart turns
' those ids into extra WHERE clauses on a query built for the database type. blnFormLoad keeps the
' combo change handlers from redrawing while Load is still filling the combos.
Imports BCLWorkforce
Public Class frmGraphViewer
    ''' <summary>
    ''' Set by the constructor; when True, Load fills the company, branch and department combos and
    ''' shows their controls.
    ''' </summary>
    Dim blnFilterReq As Boolean
    ''' <summary>
    ''' When True, strQuery is read as a keyword ("TODAY_PRESENT" or "WORKING_STATUS") that
    ''' Fill_HomeChart expands into SQL; otherwise strQuery is run as given.
    ''' </summary>
    Dim blnHome_Chart As Boolean
    ''' <summary>
    ''' True only while Load runs, so the SelectedIndexChanged handlers return at once while the
    ''' combos are being filled.
    ''' </summary>
    Dim blnFormLoad As Boolean
    ''' <summary>
    ''' The constructor's query argument, kept unchanged so Refresh can start again from it.
    ''' </summary>
    Dim strQuery As String
    ''' <summary>
    ''' The SQL last handed to LoadChartAtt; the chart type handler redraws from it without
    ''' rebuilding.
    ''' </summary>
    Dim strSqlQeryString As String
    Dim strDbtype As String
    ''' <summary>
    ''' Ids found by Get_Master_Id. An id keeps its old value when its combo text is empty, and
    ''' becomes 0 when the text matches no row.
    ''' </summary>
    Dim intCompany_Id As Integer
    Dim intMaster_Filter1_Id As Integer
    Dim intMaster_Filter2_Id As Integer
    'MODULE DECLARATION
    Dim Dt_Comapny As New DataTable
    ''' <summary>
    ''' Master tables behind the filter combos; Get_Master_Id searches them by display name to find
    ''' the id.
    ''' </summary>
    Dim Dt_Master_1 As New DataTable
    Dim Dt_Master_2 As New DataTable
    Dim Dt_Designation As New DataTable
    Dim deltaScrollTotal As Integer


#Region " Header Move Code "

    ''' <summary>
    ''' Win32 calls used by pnl_Header_MouseDown to let a drag on the header panel move the form.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

#End Region

#Region "Form Load"

    ''' <summary>
    ''' Load order matters: theme, chart type combo, filter combos, and only then the first chart,
    ''' because Fill_HomeChart reads the combos' selections and texts.
    ''' </summary>
    Private Sub frmGraphViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Filling the combos below raises SelectedIndexChanged; this flag makes those handlers
            ' skip the chart reload until loading is done.
            blnFormLoad = True
            Call ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor) 'APPLY THEME


            Call Fill_ChartTypeCombo() 'fill chart type combo
            If blnFilterReq = True Then
                Call Fill_Master_Filter_Combo() 'fill master filter   combo
            End If
            ' Without the home chart, this raw SQL is drawn as is. With it, Fill_HomeChart
            ' replaces this value when strQuery is one of its keywords.
            strSqlQeryString = strQuery

            If blnHome_Chart = True Then
                Call Fill_HomeChart()

            Else
                ' The first non-home chart is always a 2D pie, which matches "PIE Chart", the item
                ' Fill_ChartTypeCombo selects first.
                Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType2dPie)
            End If
            blnFormLoad = False

            ' Handlers are added after loading, so the blue border is drawn on every paint and
            ' redrawn at the new size after each resize.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            'DISABLE CHAR EDIT OF  MASTER COMBO
            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Master_1.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Master_2.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_ChartType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    'FILL CHART TYPE

    Private Sub Fill_ChartTypeCombo()
        ' Builds a two-element item array (upper bound 1), replaces the combo's items with it and
        ' selects index 0, "PIE Chart". The chart handlers compare this item's text, in upper
        ' case, with "PIE CHART" and "BAR CHART".
        Dim ObjItems(1) As MTGCComboBoxItem
        Dim ObjItem As MTGCComboBoxItem
        ObjItem = New MTGCComboBoxItem("PIE Chart", "", "", "")
        ObjItems(0) = ObjItem
        ObjItem = New MTGCComboBoxItem("BAR Chart", "", "", "")
        ObjItems(1) = ObjItem
        With ddl_ChartType
            .SelectedIndex = -1
            .Items.Clear()
            .LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
            'CREATE COMBOBOX ITEMS
            .Items.AddRange(ObjItems)
            .SelectedIndex = 0
            'SELECT FIRST ITEM IN COMBOBOX
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With
    End Sub

#End Region


    'FILL HOME SCREEN CHART

    Private Sub Fill_HomeChart(Optional ByVal blnRefresh As Boolean = False)
        ' Builds strSqlQeryString from the strQuery keyword and the database type, adds a filter
        ' clause for each combo set past its first item, and draws the chart with the type the
        ' chart type combo shows. An unknown keyword leaves strSqlQeryString unchanged, and chart
        ' text other than the two names draws nothing.
        Dim strCondition As String = ""
        Try
            ' Refreshes the three ids from the combo texts before the SelectedIndex checks below
            ' use them.
            Get_Master_Id()
            strCondition = ""
            ' Index 0 is treated as "no filter", the place where the "All" row (id 0) is expected
            ' after SortTable. For example, a company with id 5 and branch and department left at
            ' index 0 give " and comp_id=5".
            If ddl_Company.SelectedIndex > 0 Then
                strCondition = " and comp_id=" & intCompany_Id.ToString & ""
            End If
            If ddl_Master_1.SelectedIndex > 0 Then
                strCondition = strCondition & " and branch_id=" & intMaster_Filter1_Id.ToString & ""
            End If
            If ddl_Master_2.SelectedIndex > 0 Then
                strCondition = strCondition & " and department_id=" & intMaster_Filter2_Id.ToString & ""
            End If
            ' strDbtype picks the SQL dialect: "SQL" compares convert(varchar(10),...,103) text
            ' and uses getdate(); "ACCESS" uses Format, cdate and Date(); any other value uses
            ' To_Char, To_Date and Sysdate.
            If strDbtype.ToUpper = "SQL" Then
                ' One union of four rows named Present, Absent, Leave and On Duty, each an
                ' employee count. Live employees are those whose left_date equals the fixed
                ' literal. Present means a punch in tran_DeviceAttRec today. Absent means no punch
                ' and no approved leave covering today. Leave and On Duty split today's approved
                ' leave rows by whether leave_id is 1006. strCondition is appended to every part
                ' of the union.
                If strQuery.ToUpper = "TODAY_PRESENT" Then
                    strSqlQeryString = "select 'Present' as objName,count(a.employee_id ) as ObjCnt from employees a " & _
                    "where convert(varchar(10),a.left_date,103)='01/01/1900' and  a.employee_id in (select distinct emp_id from " & _
                    "tran_DeviceAttRec where convert(varchar(10),Punch_RawDate,103) = convert(varchar(10),getdate(),103))  " & strCondition & " union " & _
                    "select 'Absent' as objName,count(a.employee_id ) as ObjCnt from employees a " & _
                    "where convert(varchar(10),a.left_date,103)='01/01/1900' and a.employee_id not in (select distinct emp_id from " & _
                    "tran_DeviceAttRec where convert(varchar(10),Punch_RawDate,103) = convert(varchar(10),getdate(),103))" & _
                    " and a.employee_id not in(select employee_id from emp_leave_entry where is_approved='A' and leave_from<=cast(convert(varchar(10),getdate(),101) as datetime) and  leave_till>=cast(convert(varchar(10),getdate(),101) as datetime)) " & strCondition & "  union " & _
                    "select 'Leave' as objName, count(distinct a.employee_id) as ObjCnt from employees a inner join emp_leave_entry b on a.employee_id=b.employee_id where leave_id<>1006 and is_approved='A' and leave_from<=cast(convert(varchar(10),getdate(),101) as datetime) and  leave_till>=cast(convert(varchar(10),getdate(),101) as datetime)  " & strCondition & "  union " & _
                    "select 'On Duty' as objName, count(distinct a.employee_id) as ObjCnt from employees a inner join emp_leave_entry b on a.employee_id=b.employee_id where leave_id=1006 and is_approved='A' and leave_from<=cast(convert(varchar(10),getdate(),101) as datetime) and  leave_till>=cast(convert(varchar(10),getdate(),101) as datetime) " & strCondition & " "
                ElseIf strQuery.ToUpper = "WORKING_STATUS" Then
                    ' Two rows: employees whose left_date equals the literal are counted as "Live
                    ' Employee" and all others as "Left Employee", each count narrowed by
                    ' strCondition.
                    strSqlQeryString = "select 'Live Employee' as objName,count(employee_id) as ObjCnt from employees a where convert(varchar(10),left_date,103)='01/01/1900'  " & strCondition & _
                    " union select 'Left Employee' as objName,count(employee_id) as ObjCnt from employees a where convert(varchar(10),left_date,103)<>'01/01/1900'  " & strCondition & " "
                End If
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                If strQuery.ToUpper = "TODAY_PRESENT" Then
                    ' This form of the query works through derived tables aliased M. Absent is
                    ' found with a right join on today's punches where Punch_RawDate is null, and
                    ' Present also leaves out employees on approved leave today. strCondition goes
                    ' inside each subquery, where the employees alias a is in scope.
                    strSqlQeryString = "select 'Present' as objName,count(M.emp_id ) as ObjCnt  " & _
                    "from (select distinct emp_id from tran_DeviceAttRec where Format (Punch_RawDate, 'dd/MM/yyyy')= " & _
                    "Format (Date(), 'dd/MM/yyyy') ) as M inner join employees a on (M.emp_id=a.employee_id and cdate(a.left_date) =cdate('01-01-1900')) " & _
                    " where a.employee_id not in (select employee_id from emp_leave_entry where is_approved='A' and cdate(leave_from)<= " & _
                    " cdate(Format (Date(), 'Short Date'))  " & _
                    "and  cdate(leave_till)>=cdate(Format (Date(), 'Short Date') ))  " & strCondition & " Union select 'Absent' as objName,count(M.employee_id ) as ObjCnt " & _
                       " from (select a.employee_id,Punch_RawDate from " & _
                       "(select distinct emp_id,Punch_RawDate  from tran_DeviceAttRec where Format (Punch_RawDate, 'dd/MM/yyyy')= " & _
                       "Format (Date(), 'dd/MM/yyyy') ) as M  right join employees a on a.employee_id=M.emp_id where" & _
                       " Punch_RawDate is null and cdate(a.left_date) =cdate('01-01-1900')  " & strCondition & ") as M " & _
                       "where M.employee_id not in (select employee_id from emp_leave_entry where is_approved='A' " & _
                       "and cdate(leave_from)<=  cdate(Format (Date(), 'Short Date'))  " & _
                       "and  cdate(leave_till)>=cdate(Format (Date(), 'Short Date') ))   " & _
                       "  Union  select  'Leave' as objName, count( M.ObjCnt) as ObjCnt  from  " & _
                       "(select distinct (a.employee_id) as ObjCnt from employees a " & _
                       "inner join emp_leave_entry b on a.employee_id=b.employee_id " & _
                       "where leave_id<>1006 and is_approved='A' and " & _
                       "cdate(leave_from)<=cdate(Format (Date(), 'Short Date')) and  cdate(leave_till)>=cdate(Format (Date(), 'Short Date'))  " & strCondition & " ) M" & _
                       " union select  'On Duty' as objName, count( M.ObjCnt) as ObjCnt  from  " & _
                       "(select distinct (a.employee_id) as ObjCnt from employees a " & _
                        "inner join emp_leave_entry b on a.employee_id=b.employee_id " & _
                        "where leave_id=1006 and is_approved='A' and " & _
                        "cdate(leave_from)<= cdate(Format (Date(), 'Short Date')) and  cdate(leave_till)>=cdate(Format (Date(), 'Short Date'))  " & strCondition & ") M"
                ElseIf strQuery.ToUpper = "WORKING_STATUS" Then
                    strSqlQeryString = "select 'Live Employee' as objName,count(employee_id) as ObjCnt from employees a " & _
                    "where cdate(a.left_date)=cdate('1900-01-01')  " & strCondition & _
                    " union select 'Left Employee' as objName,count(employee_id) as ObjCnt from employees a where cdate(a.left_date)<>cdate('1900-01-01')  " & strCondition & " "

                End If


            Else
                ' Same four rows as the "SQL" form. Dates are compared at day level by formatting
                ' with To_Char and, where an ordered comparison is needed, parsing back with
                ' To_Date.
                If strQuery.ToUpper = "TODAY_PRESENT" Then
                    strSqlQeryString = "select 'Present' as objName,count(a.employee_id ) as ObjCnt from employees a where To_Date(To_Char(a.left_date,'DD-MM-YYYY'),'DD-MM-YYYY') =To_Date('01/01/1900','DD-MM-YYYY') and a.employee_id in (select distinct emp_id from " & _
                    "tran_DeviceAttRec where To_Char(Punch_RawDate,'DD-MM-yyyy') = To_Char(Sysdate,'DD-MM-YYYY')) " & strCondition & " union  select 'Absent' as objName,count(a.employee_id ) as ObjCnt" & _
                    " from employees a  where To_Date(To_Char(left_date,'DD-MM-YYYY'),'DD-MM-YYYY') =To_Date('01/01/1900','DD-MM-YYYY') " & _
                     " and a.employee_id not in (select distinct emp_id from tran_DeviceAttRec" & _
                    " where To_Char(Punch_RawDate,'DD-MM-YYYY') = To_Char(sysdate,'DD-MM-YYYY')) " & _
                    " and a.employee_id not in(select employee_id from emp_leave_entry" & _
                    " where is_approved='A' and  To_Date(To_Char(leave_from,'DD-MM-YYYY'),'DD-MM-YYYY')" & _
                    "<=To_Date(To_Char(SYSdate,'DD-MM-YYYY'),'DD-MM-YYYY') and  To_Date(To_Char(leave_till,'DD-MM-YYYY'),'DD-MM-YYYY')" & _
                    " >= To_Date(To_Char(sysdate,'DD-MM-YYYY'),'DD-MM-YYYY')) " & strCondition & _
                      " union select 'Leave' as objName, count(distinct a.employee_id) as ObjCnt" & _
                      " from employees a inner join emp_leave_entry b on a.employee_id=b.employee_id" & _
                       " where leave_id<>1006 and is_approved='A' and leave_from<=" & _
                       "To_Date(To_Char(sysdate,'dd-MM-YYYY'),'DD-MM-YYYY') and To_Date(To_Char(leave_till,'DD-MM-YYYY')," & _
                       "'DD-MM-YYYY')>=To_Date(To_Char(sysdate,'DD-MM-YYYY'),'DD-MM-YYYY') " & strCondition & _
                       " union select 'On Duty' as objName, count(distinct a.employee_id) as ObjCnt" & _
                       " from employees a  inner join emp_leave_entry b on a.employee_id=b.employee_id" & _
                       " where leave_id=1006 and is_approved='A' and To_Date(To_Char(leave_from," & _
                       "'DD-MM-YYYY'),'DD-MM-YYYY')<=To_Date(To_CHar(sysdate,'DD-MM-YYYY'),'DD-MM-YYYY')" & _
                       " and To_Date(To_Char(leave_till,'DD-MM-YYYY'),'DD-MM-YYYY')>=To_Date(To_CHar(sysdate,'DD-MM-YYYY')" & _
                       " ,'DD-MM-YYYY') " & strCondition & " "
                ElseIf strQuery.ToUpper = "WORKING_STATUS" Then
                    strSqlQeryString = "select 'Live Employee' as objName,count(employee_id) as ObjCnt" & _
                     " from employees where To_Date(To_Char(left_date,'DD-MM-YYYY'),'DD-MM-YYYY') =To_Date('01/01/1900','DD-MM-YYYY') " & strCondition & _
                     " union select 'Left Employee' as objName,count(employee_id) as ObjCnt from employees " & _
                     " where To_Date(To_Char(left_date,'DD-MM-YYYY'),'DD-MM-YYYY') <>To_Date('01/01/1900','DD-MM-YYYY')" & strCondition & " "

                End If

            End If
            ' The pie or 3D bar type comes from the combo's text, so the redraw matches what the
            ' user has picked.
            If ddl_ChartType.Text.Trim.ToUpper = "PIE CHART" Then
                Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType2dPie)
            ElseIf ddl_ChartType.Text.Trim.ToUpper = "BAR CHART" Then
                Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType3dBar)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Comobo Selection"

    ' GET SELECTED MASTER ITEM ID
    Private Sub Get_Master_Id()
        ' Finds the id of the row whose name matches each non-empty combo text and uses the first
        ' match. Doubling the quote turns a text such as North's into name='North''s', so the
        ' filter expression still parses. An empty combo leaves its id as it was.
        Try

            Dim drFilterRow() As DataRow
            'Location
            If ddl_Master_1.Text.Length > 0 Then
                ' Quotes are doubled so the DataTable.Select expression stays parseable.
                drFilterRow = Dt_Master_1.Select("name='" & ddl_Master_1.Text.Trim.Replace("'", "''") & "'")
                If drFilterRow.Length > 0 Then
                    ' The row's "id" value is converted implicitly to Integer on assignment.
                    intMaster_Filter1_Id = drFilterRow(0)("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If

            'DEPARTMENT
            If ddl_Master_2.Text.Length > 0 Then
                drFilterRow = Dt_Master_2.Select("name='" & ddl_Master_2.Text.Trim.Replace("'", "''") & "'")
                If drFilterRow.Length > 0 Then
                    intMaster_Filter2_Id = drFilterRow(0)("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If

            'COMPANY
            If ddl_Company.Text.Length > 0 Then
                drFilterRow = Dt_Comapny.Select("company_nm='" & ddl_Company.Text.Trim.Replace("'", "''") & "'")
                If drFilterRow.Length > 0 Then
                    intCompany_Id = drFilterRow(0)("id")
                Else
                    intCompany_Id = 0
                End If
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


#End Region

#Region "Master Filter Combo"

    'FILL MASTER FILTER COMBO
    Private Sub Fill_Master_Filter_Combo()
        ' Makes the filter controls visible, then for company, branch and department loads the
        ' master table, adds an "All" row with id 0, calls SortTable on id and binds the combo.
        ' Errors are reported through ShowErrorMessage rather than MsgBox.
        Try
            lbl_Maste_1.Visible = True
            ddl_Master_1.Visible = True
            lbl_Master_2.Visible = True
            ddl_Master_2.Visible = True
            lbl_Company.Visible = True
            ddl_Company.Visible = True

            ' Each master table is fetched with GetMaster(0, strDbtype), and the "Master_info"
            ' table of the result is kept; the Using block disposes the BCLCommonMaster object
            ' right after.
            Dt_Comapny = New DataTable
            Using BclCompMst As New BCLCommonMaster(G_ConString, "COMPMST", strDbtype, intGlobalUserID)
                Dt_Comapny = BclCompMst.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            ' The "All" row with id 0 is the choice that Fill_HomeChart's SelectedIndex > 0 checks
            ' treat as no filter.
            Dim drCompany As DataRow = Dt_Comapny.NewRow
            drCompany("id") = 0
            drCompany("Company_nm") = "All"
            Dt_Comapny.Rows.Add(drCompany)
            SortTable(Dt_Comapny, "id")

            With ddl_Company
                'SELECT NOTHING IN COMBOBOX
                .SelectedIndex = -1
                'REMOVE ALL ITEMS FROM COMBOBOX
                .Items.Clear()
                'SET COMBOBOX LOADING MODE
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                'SET COMBOBOX SOURCE DATATABLE
                .SourceDataString = New String() {"company_nm", "id"}
                ' The combo reads its rows from this table in DataTable loading mode, showing
                ' company_nm, with id named as the second source column.
                .SourceDataTable = Dt_Comapny

                'SELECT FIRST ITEM IN COMBOBOX
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            Dt_Master_1 = New DataTable
            Using BclRgn As New BCLCommonMaster(G_ConString, "BRANCH", strDbtype, intGlobalUserID)
                Dt_Master_1 = BclRgn.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

            Dim drBranch As DataRow = Dt_Master_1.NewRow()
            drBranch("id") = 0
            drBranch("name") = "All"
            Dt_Master_1.Rows.Add(drBranch)
            SortTable(Dt_Master_1, "id")

            With ddl_Master_1
                'SELECT NOTHING IN COMBOBOX
                .SelectedIndex = -1
                'REMOVE ALL ITEMS FROM COMBOBOX
                .Items.Clear()
                'SET COMBOBOX LOADING MODE
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                'SET COMBOBOX SOURCE DATATABLE
                .SourceDataString = New String() {"name", "id"}
                ' Unlike the other two combos, this one selects its first item only when it holds
                ' more than one item.
                .SourceDataTable = Dt_Master_1

                'SELECT FIRST ITEM IN COMBOBOX
                If .Items.Count > 1 Then
                    .SelectedIndex = 0
                End If
            End With


            Dt_Master_2 = New DataTable
            Using BclDept As New BCLCommonMaster(G_ConString, "DEPARTMENT", strDbtype, intGlobalUserID)
                Dt_Master_2 = BclDept.GetMaster(0, strDbtype).Tables("Master_info")
            End Using
            Dim drDepartment As DataRow = Dt_Master_2.NewRow()
            drDepartment("id") = 0
            drDepartment("name") = "All"
            Dt_Master_2.Rows.Add(drDepartment)
            SortTable(Dt_Master_2, "id")
            'DEPARTMENT
            With ddl_Master_2
                'SELECT NOTHING IN COMBOBOX
                .SelectedIndex = -1
                'REMOVE ALL ITEMS FROM COMBOBOX
                .Items.Clear()
                'SET COMBOBOX LOADING MODE
                .LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                'SET COMBOBOX SOURCE DATATABLE
                .SourceDataString = New String() {"name"}
                .SourceDataTable = Dt_Master_2
                'SELECT FIRST ITEM IN COMBOBOX
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

            ' The designation table is loaded into Dt_Designation; no combo is bound to it here.
            Using BclGrd As New BCLCommonMaster(G_ConString, "DESIGNATION", strDbtype, intGlobalUserID)
                Dt_Designation = BclGrd.GetMaster(0, strDbtype).Tables("Master_info")
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "ON RESIZE FORM RE DRAW FORM BORDER"
    ''' <summary>
    ''' Draws a one-pixel blue frame only when the painted control is the form itself. Width and
    ''' Height are reduced by 1 because DrawRectangle also covers the right and bottom edge pixels.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            Using objBorderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(objBorderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Handles Resize by repainting the whole form, so the border follows the new size; it hides
    ''' the base Invalidate name in this class.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

#End Region

    'OPEN FORM FOR HEADER MOVE
    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the mouse capture and sending a non-client left-button-down with HT_CAPTION
        ' makes Windows move the form as if its title bar were dragged.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ' FORM CONSTRUCTOR 
    Public Sub New(ByVal strSqlQuery As String, Optional ByVal strFormHeader As String = "Chart Viewer", Optional ByVal blnFilter_CompanyRequired As Boolean = False, Optional ByVal blnCallFromHome As Boolean = False, Optional ByVal strDatabasebType As String = "SQL")
        ' Fields are set before InitializeComponent, and Load reads them. Optional defaults:
        ' header "Chart Viewer", no filters, not the home chart, database type "SQL".
        strQuery = strSqlQuery
        blnFilterReq = blnFilter_CompanyRequired
        blnHome_Chart = blnCallFromHome
        strDbtype = strDatabasebType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        lbl_Header.Text = strFormHeader
        lbl_Header.Refresh()
        ' Without filters, the whole filter panel is hidden and Load does not fill its combos.
        If blnFilterReq = False Then
            pnlCompFilter.Visible = False
        End If

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub ddl_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Company.SelectedIndexChanged
        ' Changing any filter rebuilds the query through Fill_HomeChart, so the new ids go into
        ' the WHERE clauses.
        If blnFormLoad = True Then Exit Sub

        Call Fill_HomeChart(True)
    End Sub

    Private Sub ddl_Master_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Master_1.SelectedIndexChanged
        If blnFormLoad = True Then Exit Sub
        Call Fill_HomeChart(True)
    End Sub

    Private Sub ddl_Master_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Master_2.SelectedIndexChanged
        If blnFormLoad = True Then Exit Sub
        Call Fill_HomeChart(True)
    End Sub

    Private Sub ddl_ChartType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_ChartType.SelectedIndexChanged
        If blnFormLoad = True Then Exit Sub
        ' Only the chart type changes: the last built strSqlQeryString is drawn again without
        ' being rebuilt from the filters.
        If ddl_ChartType.Text.Trim.ToUpper = "PIE CHART" Then
            Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType2dPie)
        ElseIf ddl_ChartType.Text.Trim.ToUpper = "BAR CHART" Then
            Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType3dBar)
        End If
    End Sub

    Private Sub btn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Refresh.Click
        ' strSqlQeryString is reset from the original argument, so a non-home chart runs the
        ' constructor's SQL again. A home chart rebuilds the query from the current filters.
        strSqlQeryString = strQuery

        If blnHome_Chart = True Then
            Call Fill_HomeChart(True)

        Else
            If ddl_ChartType.Text.Trim.ToUpper = "PIE CHART" Then
                Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType2dPie)
            ElseIf ddl_ChartType.Text.Trim.ToUpper = "BAR CHART" Then
                Call LoadChartAtt(ChartShow, G_ConString, strSqlQeryString, False, strDbtype, MSChart20Lib.VtChChartType.VtChChartType3dBar)
            End If
        End If

    End Sub
End Class
