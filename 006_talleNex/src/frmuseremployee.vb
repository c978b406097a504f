''' <summary>
''' Shows a searchable grid of employees so the user can pick one and hand that employee's row back
''' to the opener. On load the grid is filled from the employee master, and four lookup tables fill
''' the company, branch, department and category combos, each with an added "All" row of id 0. A
''' combo change rebuilds the row filter on the master table's default view and copies the visible
''' rows into Dt_Record. Entering a cell records intMaster_Id, and Filter_Record narrows Dt_Record
''' to that id to produce Dt_Filter_Record. OK or a double-click raises _GetSelectedEmp with that
''' table, then closes the form.
''' </summary>
Public Class frmuseremployee

    Dim objMasterDataSet As DataSet
    Dim strFrmHdr As String
    Dim strFrmTag As String
    Dim strHeaderNm As String
    Dim strFormName As String
    Dim strLabelName As String
    Dim strTagType As String
    Dim strDatabaseType As String
    Dim blnFillGrid As Boolean
    Dim blnSort As Boolean

    Dim intMaster_Id As Integer
    Dim intMaster_Filter1_Id As Integer
    Dim intMaster_Filter2_Id As Integer
    Dim vCurCelId As Integer
    Dim intCompany_Id As Integer

    Dim intEmp_category_Id As Integer
    Dim strFieldNm As String
    Dim strEmpName As String
    Dim strTag As String
    Dim strCallType As String
    Dim Dt_Filter_Record As New DataTable
    Dim Dt_Record As New DataTable
    Dim Dt_Master_1 As New DataTable
    Dim Dt_Master_2 As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    Private Sub frmuseremployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' FillGrid must run before the combos are filled: if setting a combo's selection
            ' raises SelectedIndexChanged, its handler calls Filter_MasterGrid, which reads
            ' objMasterDataSet.
            ModTheme.Apply_theme(Me, ModTheme.gHeadColor, ModTheme.gBodyColor, _
                                               ModTheme.gGridColor, , ModTheme.gGridRowColor, ModTheme.gGridRowAltColor)
            FillGrid()
            Fill_Master_Filter_Combo()
            ' The Resize handler invalidates the whole form, so the border drawn by BorderPaint is
            ' repainted at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.CDDS_DropDownList
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.CDDS_DropDownList
            ddl_Master_1.DropDownStyle = CustomComboBox.CustomDropDownStyle.CDDS_DropDownList
            ddl_Master_2.DropDownStyle = CustomComboBox.CustomDropDownStyle.CDDS_DropDownList
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub BorderPaint(sender As Object, e As PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            ' Width - 1 and Height - 1 keep the right and bottom edges of the 1-pixel rectangle
            ' inside the client area.
            e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    Private Sub Invalidate(sender As Object, e As EventArgs)
        MyBase.Invalidate()
    End Sub
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing the mouse capture and posting WM_NCLBUTTONDOWN with HT_CAPTION makes Windows
        ' treat a press on the header panel as a press on a title bar, so the form can be dragged.
        ' Dragging is skipped while blnWizardOn is True.
        If blnWizardOn = False Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    Public Sub New(ByVal CallType As String, Optional ByVal strDbtype As String = "SQL")
        ' Both values are stored before InitializeComponent runs. strDatabaseType, "SQL" unless
        ' given, is passed to every master lookup on this form.
        strCallType = CallType
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub FillGrid()
        Using objclsMasterList As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPMSTT", strDatabaseType, 1)
            Try
                ' While blnFillGrid is True, DgvMain_CellEnter returns at once, so cell events
                ' raised during rebinding do not read half-built rows.
                blnFillGrid = True
                objMasterDataSet = objclsMasterList.GetMaster(0, strDatabaseType)

                ' Clearing the DataSource first drops any earlier binding before the fresh table
                ' is attached.
                DgvMain.DataSource = Nothing
                DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                DgvMain.GridDateFormat = "dd/MM/yyyy"
                DgvMain.AutoGenerateColumns = False

                ' DgvMain_CellEnter reads the employee_id and employee_name columns, and the first
                ' header's sort uses row_num, so those three columns must stay in this list.
                DgvMain.CreateTextBox("employee_code", "Employee Code", 100, True, True)
                DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                DgvMain.CreateTextBox("employee_name", "Employee Name", 150, True, True)
                DgvMain.CreateTextBox("father_name", "Father Name", 130, True, True)
                DgvMain.CreateTextBox("company_name", "Company", 120, True, True)
                DgvMain.CreateTextBox("Branch", "Branch", 120, True, True)
                DgvMain.CreateTextBox("Department", "Department", 120, True, True)
                DgvMain.CreateTextBox("Designation", "Designation", 120, True, True)
                DgvMain.CreateTextBox("Category", "Category", 120, True, True)
                DgvMain.CreateTextBox("join_date", "Join Date", 100, True, True)
                DgvMain.CreateTextBox("gender", "Gender", 50, True, True)
                DgvMain.CreateTextBox("employee_id", "employee_id", 100, True, False)
                DgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
                DgvMain.CreateTextBox("branch_id", "branch_id", 0, True, False)
                DgvMain.CreateTextBox("department_id", "department_id", 0, True, False)
                DgvMain.CreateTextBox("designation_id", "designation_id", 0, True, False)
                DgvMain.CreateTextBox("grade_id", "grade_id", 0, True, False)
                DgvMain.CreateTextBox("category_id", "category_id", 0, True, False)
                DgvMain.CreateTextBox("birth_date", "Birth Date", 110, True, False)
                DgvMain.CreateTextBox("Permanent", "Permanent Address", 0, True, False)
                DgvMain.CreateTextBox("res_mobile_no", "res_mobile_no", 0, True, False)
                DgvMain.CreateTextBox("email", "Email", 0, True, False)
                DgvMain.CreateTextBox("login_name", "login_name", 0, True, False)
                DgvMain.CreateTextBox("login_password", "login_password", 0, True, False)
                DgvMain.CreateTextBox("img_data", "img_data", 0, True, False)
                DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
                ' Dt_Record starts as a copy of the full table, so Filter_Record can find an
                ' employee before any combo or search filter has been applied.
                Dt_Record = objMasterDataSet.Tables("Master_info").Copy
                blnFillGrid = False
                DgvMain.MultiSelect = False
                DgvMain.DefaultCellStyle.BackColor = Color.White
                DgvMain.EnableHeadersVisualStyles = False
                With DgvMain.ColumnHeadersDefaultCellStyle
                    .Alignment = DataGridViewContentAlignment.MiddleLeft
                    .BackColor = Color.Black
                    .ForeColor = Color.White
                    .Font = New Font(.Font.FontFamily, 8.0!, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                End With
                ' The header height is set while resizing is enabled and is then locked at 25
                ' pixels.
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                DgvMain.ColumnHeadersHeight = 25
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                DgvMain.ReadOnly = True

                DgvMain.Focus()

            Catch ex As Exception
                ' Resetting the flag here keeps a load failure from leaving CellEnter switched
                ' off.
                blnFillGrid = False
                ModGeneral.ShowErrorMessage(ex)
            End Try
        End Using
    End Sub
    Private Sub Filter_MasterGrid()
        Dim strfil1 As String
        Dim strcomp As String
        Dim strfil2 As String
        Dim stremg As String
        Dim strfilter As String
        Try
            ' The combo ids must be refreshed first, because each clause below is added only when
            ' its id is non-zero. Picking "All" finds the id-0 row and drops that clause.
            Get_Master_Id()
            If intCompany_Id = 0 Then
                strcomp = ""
            Else
                ' A company id of 0 means "All" or no match, so no company condition is added.
                strcomp = " and comp_id=" & intCompany_Id.ToString & ""
            End If
            If intMaster_Filter1_Id = 0 Then
                strfil1 = ""
            Else
                ' Branch, department and category are matched by their displayed text, with single
                ' quotes doubled for the DataView expression. Company is matched by id.
                strfil1 = " and branch='" & ddl_Master_1.Text.Trim.Replace("'", "''") & "'"
            End If
            If intMaster_Filter2_Id = 0 Then
                strfil2 = ""
            Else
                strfil2 = " and department='" & ddl_Master_2.Text.Trim.Replace("'", "''") & "'"
            End If
            If intEmp_category_Id = 0 Then
                stremg = ""
            Else
                stremg = " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'"
            End If
            ' Every clause starts with " and ", so the filter always begins with this condition.
            ' Example: company id 3 and branch North give "employee_id>0 and branch='North' and
            ' comp_id=3".
            strfilter = "employee_id>0"
            objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = strfilter & strfil1 & strfil2 & strcomp & stremg
            ' Dt_Record holds a snapshot of the visible rows; Filter_Record later finds the chosen
            ' employee in this snapshot.
            Dt_Record = objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Copy

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Get_Master_Id()
        Try
            Dim row() As DataRow
            ' A combo whose text is empty leaves its id at the previous value. Text that matches
            ' no lookup row resets the id to 0, which means no filter.
            If ddl_Master_1.Text.Length > 0 Then
                row = Dt_Master_1.Select("name='" & ddl_Master_1.Text.Trim.Replace("'", "''") & "'")
                If row.Length > 0 Then
                    intMaster_Filter1_Id = row(0)("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If
            If ddl_Master_2.Text.Length > 0 Then

                row = Dt_Master_2.Select("name='" & ddl_Master_2.Text.Trim.Replace("'", "''") & "'")
                If row.Length > 0 Then
                    intMaster_Filter2_Id = row(0)("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If
            If ddl_Company.Text.Length > 0 Then

                ' The company table is looked up by company_nm, while the other three tables use
                ' name.
                row = Dt_Comapny.Select("company_nm='" & ddl_Company.Text.Trim.Replace("'", "''") & "'")
                If row.Length > 0 Then
                    intCompany_Id = row(0)("id")
                Else
                    intCompany_Id = 0
                End If
            End If
            If ddl_EmpGroup.Text.Length > 0 Then

                row = Dt_EmpGroup.Select("name='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'")
                If row.Length > 0 Then
                    intEmp_category_Id = row(0)("id")
                Else
                    intEmp_category_Id = 0
                End If
            End If
           
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub Filter_Record()
        Try
            Get_Master_Id()
            ' The filter goes on the default view of the current Dt_Record copy, so it sees only
            ' rows that passed the combo or search filter. An employee outside those rows yields
            ' an empty result.
            Dt_Record.DefaultView.RowFilter = "employee_id=" & intMaster_Id.ToString & ""
            ' Dt_Filter_Record is replaced only when the master view has rows; otherwise, or on
            ' any exception, it keeps its earlier contents.
            If objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Rows.Count > 0 Then
                Dt_Filter_Record = Dt_Record.DefaultView.ToTable
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Fill_Master_Filter_Combo()

        Try
            Dim dr As DataRow
            ddl_EmpGroup.Visible = True

            Dt_Comapny = New DataTable
            Using objclsMasterList As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, 1)
                Dt_Comapny = objclsMasterList.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' Each lookup table gets an extra "All" row with id 0. Get_Master_Id turns that id
            ' into "no condition".
            dr = Dt_Comapny.NewRow
            dr("id") = 0
            dr("Company_nm") = "All"
            Dt_Comapny.Rows.Add(dr)
            SortTable(Dt_Comapny, "id")
            ddl_Company.SelectedIndex = -1
            ddl_Company.Items.Clear()
            ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' The combo is bound to the table through SourceDataString, which names the display
            ' column first and the id column second.
            ddl_Company.SourceDataString = New String(1) {"company_nm", "id"}
            ddl_Company.SourceDataTable = Dt_Comapny
            ' Index 0 is selected only when the combo actually received items.
            If ddl_Company.Items.Count > 0 Then
                ddl_Company.SelectedIndex = 0
            End If

            Dt_Master_1 = New DataTable
            Using objclsMasterList As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Master_1 = objclsMasterList.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dr = Dt_Master_1.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Master_1.Rows.Add(dr)
            SortTable(Dt_Master_1, "id")
            ddl_Master_1.SelectedIndex = -1
            ddl_Master_1.Items.Clear()
            ddl_Master_1.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Master_1.SourceDataString = New String(1) {"name", "id"}
            ddl_Master_1.SourceDataTable = Dt_Master_1
            If ddl_Master_1.Items.Count > 0 Then
                ddl_Master_1.SelectedIndex = 0
            End If

            Dt_Master_2 = New DataTable
            Using objclsMasterList As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Master_2 = objclsMasterList.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dr = Dt_Master_2.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_Master_2.Rows.Add(dr)
            SortTable(Dt_Master_2, "id")
            ddl_Master_2.SelectedIndex = -1
            ddl_Master_2.Items.Clear()
            ddl_Master_2.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Master_2.SourceDataString = New String() {"name"}
            ddl_Master_2.SourceDataTable = Dt_Master_2
            If ddl_Master_2.Items.Count > 0 Then
                ddl_Master_2.SelectedIndex = 0
            End If

            Dt_EmpGroup = New DataTable
            Using objclsMasterList As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)
                Dt_EmpGroup = objclsMasterList.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dr = Dt_EmpGroup.NewRow
            dr("id") = 0
            dr("name") = "All"
            Dt_EmpGroup.Rows.Add(dr)
            SortTable(Dt_EmpGroup, "id")
            ddl_EmpGroup.SelectedIndex = -1
            ddl_EmpGroup.Items.Clear()
            ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_EmpGroup.SourceDataString = New String(1) {"name", "id"}
            ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
            If ddl_EmpGroup.Items.Count > 0 Then
                ddl_EmpGroup.SelectedIndex = 0
            End If

            
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellEnter
        Try
            ' Cell events raised while FillGrid rebinds the grid are ignored.
            If blnFillGrid Then Exit Sub
            ' The row's employee id and name become the current selection, which Filter_Record and
            ' the OK button use. The column name becomes the field that txt_Search filters on.
            intMaster_Id = DgvMain.Item("employee_id", e.RowIndex).Value
            strEmpName = DgvMain.Item("employee_name", e.RowIndex).Value
            strFieldNm = DgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & DgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The opener receives a table holding the chosen employee's row. The event is raised before
    ''' Close, so handlers run while the form is still open.
    ''' </summary>
    Public Event _GetSelectedEmp(ByVal dtTable As DataTable)
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' An empty grid has no selection, so nothing is returned and the form stays open.
        If DgvMain.RowCount = 0 Then Exit Sub
        Filter_Record()
        If Dt_Filter_Record.Rows.Count > 0 Then
            ' Handlers receive Dt_Filter_Record, normally the single row for intMaster_Id.
            RaiseEvent _GetSelectedEmp(Dt_Filter_Record)
            Me.Close()
        Else
            MessageBox.Show("Please select Employee !", "Employee not select  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub ddl_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Company.SelectedIndexChanged
        ' Dt_Record must be rebuilt first, so that Filter_Record looks up the selected employee
        ' within the newly filtered rows.
        Filter_MasterGrid()
        Filter_Record()
    End Sub
    Private Sub ddl_Master_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Master_1.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub
    Private Sub ddl_Master_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Master_2.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub

    Private Sub txt_Search_TextChanged(sender As Object, e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If objMasterDataSet.Tables("Master_info") Is Nothing Then Exit Sub
            If objMasterDataSet.Tables("Master_info").Rows.Count <= 0 Then Exit Sub
            ' The column of the current cell is remembered, so the cursor can be put back in that
            ' column on the first row after the filter changes. With no rows, the previous column
            ' is kept.
            If DgvMain.RowCount - 1 < 0 Then
                Me.vCurCelId = Me.vCurCelId
            ElseIf DgvMain.RowCount - 1 = 0 Then
                Me.vCurCelId = DgvMain.CurrentCell.ColumnIndex
            Else
                Me.vCurCelId = DgvMain.CurrentCell.ColumnIndex
            End If
            ' Each branch below builds a filter whose text starts with the search term. The column
            ' is converted to String, so numbers and dates can also be matched with Like. Single
            ' quotes in the input become spaces, and EscapeLikeText is applied. Example: with the
            ' cursor in employee_name, typing "Ra" gives Convert([employee_name],'System.String')
            ' Like 'Ra%'.
            If txt_Search.Text.Trim.Length > 0 Then
                If intMaster_Filter1_Id = 0 And Not intMaster_Filter2_Id = 0 Then
                    ' The new RowFilter replaces the previous one entirely, so only the branch and
                    ' department ids from the last Filter_MasterGrid call are combined with the
                    ' search term.
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = "Convert([" & _
                                                            strFieldNm & "],'System.String') Like '" & _
                                                           EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & _
                                                            " and department_id=" & intMaster_Filter2_Id.ToString & ""

                ElseIf Not intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 Then
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = " Convert([" & _
                                                            strFieldNm & "],'System.String') Like '" & _
                                                           EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & _
                                                            " and branch_id=" & intMaster_Filter1_Id.ToString & " "
                ElseIf intMaster_Filter1_Id = 0 And intMaster_Filter2_Id = 0 Then
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = "Convert([" & _
                                                            strFieldNm & "],'System.String') Like '" & _
                                                           EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' "
                Else
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = "Convert([" & _
                                                        strFieldNm & "],'System.String') Like '" & _
                                                       EscapeLikeText(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & _
                                                      " and branch_id=" & intMaster_Filter1_Id.ToString & _
                                                        " and department_id=" & intMaster_Filter2_Id.ToString & ""

                End If

                Dt_Record = objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Copy
            Else
                ' Empty search text restores the filter built from the four combos.
                Filter_MasterGrid()
            End If
            If DgvMain.RowCount - 1 < 0 Then Exit Sub
            Dt_Record = objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Copy
            ' Moving the current cell to the first row raises CellEnter, so intMaster_Id and
            ' strFieldNm follow the first row that matches.
            DgvMain.CurrentCell = DgvMain(Me.vCurCelId, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvMain_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvMain.CellDoubleClick
        If DgvMain.RowCount = 0 Then Exit Sub
        Filter_Record()
        If Dt_Filter_Record.Rows.Count > 0 Then
            RaiseEvent _GetSelectedEmp(Dt_Filter_Record)
            Me.Close()
        Else
            MessageBox.Show("Please select Employee !", "Employee not select  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub txt_Search_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If objMasterDataSet.Tables("Master_info") Is Nothing Then Exit Sub
            If objMasterDataSet.Tables("Master_info").Rows.Count <= 0 Then Exit Sub
            ' Only the four arrow keys are passed on to GridCol_TextSerch; every other key returns
            ' here.
            If e.KeyCode <> Keys.Right And Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.Down Then Exit Sub
            GridCol_TextSerch(sender, DgvMain, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvMain_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvMain.ColumnHeaderMouseClick
        Try
            ' Only the first column's header toggles the sort, always by row_num. blnSort starts
            ' False, so the first click sorts descending and the next click ascending.
            If e.ColumnIndex = 0 Then
                If blnSort Then
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        ' Clearing the text raises TextChanged with empty text, which calls Filter_MasterGrid and
        ' restores the combo filter.
        txt_Search.Text = String.Empty
    End Sub
    Private Sub lbl_Search_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Search.Click

    End Sub
    ''' <summary>
    ''' Typing while the grid has focus edits the search box, and each change raises
    ''' txt_Search_TextChanged. Tab, Escape and Enter are ignored, Backspace removes the last
    ''' character, and any other character is appended. Example: "Ra" followed by Backspace becomes
    ''' "R".
    ''' </summary>
    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvMain.KeyPress
        Try
            Dim intlen As Integer
            intlen = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(8) Then
                If intlen > 0 Then txt_Search.Text = txt_Search.Text.Substring(0, intlen - 1)
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        ' As with the other combos, the master filter is rebuilt before the selected employee is
        ' looked up again.
        Filter_MasterGrid()
        Filter_Record()
    End Sub
End Class
