' Sets up the employee transfer form and filters its employee list by one chosen master category.
' On load it themes the form and fills the employee grid. It fills four header boxes (company,
' branch, department, employee group), each with a leading "All" entry of id 0, and a category box
' of nine fixed names, then wires border repainting. Filter_MasterGrid calls Get_Master_Id and
' turns the category named in ddl_SelectText into one RowFilter condition on DT_Employee's default
' view. It then clears every "chk" cell in dgv_CurrentEmpList and keeps a copy of the visible rows
' in Dt_Record. Any header box other than "All" adds the four header conditions, and an id of 0 in
' a filter field never adds a condition.
Partial Public Class Frm_EmpTransfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The combos are filled before Get_Master_Id runs, so it runs with each box on its first item.
    ''' blnLoad stays True for the whole load and is cleared only at the end, so a caught exception
    ''' leaves it True.
    ''' </summary>
    Private Sub Frm_EmpTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ModTheme.Apply_theme(Me, gHeadColor, gBodyColor, gGridColor, Nothing, gGridRowColor, gGridRowAltColor)
            blnLoad = True
            blnEdit = True
            blnApply = False
            Fill_EmployeeGrid()
            Fill_AllCombo()
            Fill_Combo()
            Get_Master_Id()


            ' Save starts disabled, and both leave group boxes start hidden, though they still get
            ' the same drop-down style as the others below.
            btn_Save.Enabled = False
            ddl_CurrLeavegrp.Visible = False
            ddl_NewLeavegrp.Visible = False
            ddl_company.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_text.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_department.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_newtext.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_SelectText.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_CurrLeavegrp.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple
            ddl_NewLeavegrp.DropDownStyle = CustomComboBox.CustomDropDownStyle.Simple

            ' BorderPaint draws the border on every paint. Resize calls Invalidate so the whole
            ' form repaints and the border follows the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Me.Invalidate
            blnLoad = False
        Catch Ex As Exception
            ShowErrorMessage(Ex)
        End Try
    End Sub
    Private Sub Fill_Combo()
        Try
            ' combo(8) declares nine slots, indices 0 to 8, and all nine are filled below. The
            ' texts must match exactly the strings Filter_MasterGrid compares ddl_SelectText.Text
            ' against, or no category condition is built.
            Dim combo(8) As MTGCComboBoxItem
            combo(0) = New MTGCComboBoxItem("COMPANY", "", "", "")
            combo(1) = New MTGCComboBoxItem("BRANCH", "", "", "")
            combo(2) = New MTGCComboBoxItem("DEPARTMENT", "", "", "")
            combo(3) = New MTGCComboBoxItem("DESIGNATION", "", "", "")
            combo(4) = New MTGCComboBoxItem("GRADE", "", "", "")
            combo(5) = New MTGCComboBoxItem("SHIFT GROUP", "", "", "")
            combo(6) = New MTGCComboBoxItem("EMPLOYEE GROUP", "", "", "")
            combo(7) = New MTGCComboBoxItem("HOLIDAY GROUP", "", "", "")
            combo(8) = New MTGCComboBoxItem("LEAVE GROUP", "", "", "")

            ' The selection is cleared before the items are replaced. Index 0 is then selected, so
            ' COMPANY is the starting category.
            ddl_SelectText.SelectedIndex = -1
            ddl_SelectText.Items.Clear()

            ddl_SelectText.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_SelectText.Items.AddRange(combo)

            ddl_SelectText.SelectedIndex = 0

        Catch Ex As Exception
            ShowErrorMessage(Ex)

        End Try
    End Sub
    Private Sub Fill_AllCombo()
        Try
            ' The Using block disposes the master object once its "Master_info" table has been
            ' taken into Dt_Comapny.
            Using CMstCompany As New BCLWorkforce.BCLCommonMaster(G_ConString, "COMPMST", strDatabaseType, intGlobalUserID)
                Dt_Comapny = CMstCompany.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' An "All" row with id 0 is appended to the loaded table. Id 0 is the value
            ' Filter_MasterGrid treats as no condition. The table is then sorted on id before it
            ' is bound.
            Dim Dr As DataRow = Dt_Comapny.NewRow
            Dr("id") = 0
            Dr("Company_nm") = "All"
            Dt_Comapny.Rows.Add(Dr)
            SortTable(Dt_Comapny, "id")
            ddl_company.SelectedIndex = -1
            ddl_company.Items.Clear()
            ddl_company.LoadingType = CustomComboBox.CaricamentoCombo.DropBox
            ddl_company.SourceDataString = New String() {"company_nm", "id"}
            ddl_company.SourceDataTable = Dt_Comapny
            ' Index 0 is selected only when binding produced items, so an empty box is left with
            ' no selection.
            If ddl_company.Items.Count > 0 Then
                ddl_company.SelectedIndex = 0
            End If

            ' Branch, department and employee group follow the same steps as company: load the
            ' master, append "All" with id 0, sort on id, bind, select the first item. Each uses
            ' its own master key.
            Using CMstLocation As New BCLWorkforce.BCLCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Location = CMstLocation.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dim DrBrnch As DataRow = Dt_Location.NewRow
            DrBrnch("id") = 0
            DrBrnch("name") = "All"
            Dt_Location.Rows.Add(DrBrnch)
            SortTable(Dt_Location, "id")
            ddl_branch.SelectedIndex = -1
            ddl_branch.Items.Clear()
            ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.DropBox


            ddl_branch.SourceDataString = New String() {"name", "id"}
            ddl_branch.SourceDataTable = Dt_Location

            If ddl_branch.Items.Count > 0 Then
                ddl_branch.SelectedIndex = 0
            End If


            Using CMstDept As New BCLWorkforce.BCLCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                Dt_Department = CMstDept.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dim DrDept As DataRow = Dt_Department.NewRow
            DrDept("id") = 0
            DrDept("name") = "All"
            Dt_Department.Rows.Add(DrDept)
            SortTable(Dt_Department, "id")
            ddl_department.SelectedIndex = -1
            ddl_department.Items.Clear()
            ddl_department.LoadingType = CustomComboBox.CaricamentoCombo.DropBox

            ddl_department.SourceDataString = New String() {"name"}
            ddl_department.SourceDataTable = Dt_Department

            If ddl_department.Items.Count > 0 Then
                ddl_department.SelectedIndex = 0
            End If

            Using CmstEmpCat As New BCLWorkforce.BCLCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)
                Dt_EmpGroup = CmstEmpCat.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            Dim DrEmpCat As DataRow = Dt_EmpGroup.NewRow
            DrEmpCat("id") = 0
            DrEmpCat("name") = "All"
            Dt_EmpGroup.Rows.Add(DrEmpCat)
            SortTable(Dt_EmpGroup, "id")
            ddl_EmpGroup.SelectedIndex = -1
            ddl_EmpGroup.Items.Clear()
            ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DropBox


            ddl_EmpGroup.SourceDataString = New String() {"name", "id"}
            ddl_EmpGroup.SourceDataTable = Dt_EmpGroup

            If ddl_EmpGroup.Items.Count > 0 Then
                ddl_EmpGroup.SelectedIndex = 0
            End If



        Catch Ex As Exception
            ShowErrorMessage(Ex)
        End Try
    End Sub

    Private Sub Filter_MasterGrid()
        ' None of these locals is initialised. A String left unset is Nothing, and concatenating
        ' Nothing adds nothing, so only the conditions assigned below reach the filter.
        Dim strCatfilter As String, strFilter1 As String, strfilter2 As String, strDesign As String, strGrd As String, strShift As String, strleavegrp, strHoliday, stempgrp As String
        Try
            Get_Master_Id()
            ' Only the branch matching the category text assigns its string. For example, category
            ' BRANCH with intMaster_Filter1_Id 4 gives " and branch_id=4", so the filter becomes
            ' "employee_id>0 and branch_id=4".
            If ddl_SelectText.Text = "COMPANY" Then
                If intCompany_Id = 0 Then strCatfilter = "" Else strCatfilter = " and comp_id=" & intCompany_Id.ToString & ""
            ElseIf ddl_SelectText.Text = "BRANCH" Then
                If intMaster_Filter1_Id = 0 Then strFilter1 = "" Else strFilter1 = " and branch_id=" & intMaster_Filter1_Id.ToString & ""
            ElseIf ddl_SelectText.Text = "DEPARTMENT" Then
                If intMaster_Filter2_Id = 0 Then strfilter2 = "" Else strfilter2 = " and department_id=" & intMaster_Filter2_Id.ToString & ""
            ElseIf ddl_SelectText.Text = "EMPLOYEE GROUP" Then
                If intEmp_category_Id = 0 Then stempgrp = "" Else stempgrp = " and Category_id=" & intEmp_category_Id.ToString & ""
            ElseIf ddl_SelectText.Text = "GRADE" Then
                If intgrade = 0 Then strGrd = "" Else strGrd = " and grade_id=" & intgrade.ToString & ""
            ElseIf ddl_SelectText.Text = "DESIGNATION" Then
                If intdesign = 0 Then strDesign = "" Else strDesign = " and designation_id=" & intdesign.ToString & ""
            ElseIf ddl_SelectText.Text = "LEAVE GROUP" Then
                If intleavegrp = 0 Then strleavegrp = "" Else strleavegrp = " and leave_group=" & intleavegrp.ToString & ""
            ElseIf ddl_SelectText.Text = "SHIFT GROUP" Then
                If intshiftgrp = 0 Then strShift = "" Else strShift = " and shift_groupid=" & intshiftgrp.ToString & ""

            ElseIf ddl_SelectText.Text = "HOLIDAY GROUP" Then
                If intholidaygrp = 0 Then strHoliday = "" Else strHoliday = " and holiday_group=" & intholidaygrp.ToString & ""
            End If

            ' "employee_id>0" is the base condition that every appended " and ..." clause extends.
            Dim tempFilterString As String = "employee_id>0"
            ' Every "chk" cell is reset to 0 before the filter changes, so no ticks remain on rows
            ' that the new filter hides or moves.
            For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
            Next
            DT_Employee.DefaultView.RowFilter = tempFilterString & strFilter1 & strfilter2 & strCatfilter & stempgrp & strGrd & strDesign & strleavegrp & strHoliday & strShift
            ' Dt_Record holds a separate table of the rows visible under this filter, so later
            ' changes to the view do not alter it.
            Dt_Record = DT_Employee.DefaultView.ToTable.Copy()
            ' When any of the four header boxes is not "All", this block rebuilds the company,
            ' branch, department and employee group conditions from the header boxes. Grade,
            ' designation, leave, holiday and shift conditions from the category are kept.
            If ddl_company.Text <> "All" Or ddl_branch.Text <> "All" Or ddl_department.Text <> "All" Or ddl_EmpGroup.Text <> "All" Then
                ' Trace: category GRADE with intgrade 2, and header ids company 1, branch 4,
                ' department 0, employee group 0. The result is "employee_id>0 and branch_id=4 and
                ' comp_id=1 and grade_id=2". The ids of 0 add nothing.
                If intCompany_Id = 0 Then strCatfilter = "" Else strCatfilter = " and comp_id=" & intCompany_Id.ToString & ""
                If intMaster_Filter1_Id = 0 Then strFilter1 = "" Else strFilter1 = " and branch_id=" & intMaster_Filter1_Id.ToString & ""
                If intEmp_category_Id = 0 Then stempgrp = "" Else stempgrp = " and Category_id=" & intEmp_category_Id.ToString & ""
                If intMaster_Filter2_Id = 0 Then strfilter2 = "" Else strfilter2 = " and department_id=" & intMaster_Filter2_Id.ToString & ""



                tempFilterString = "employee_id>0"
                For intRowCheck = 0 To dgv_CurrentEmpList.Rows.Count - 1
                    dgv_CurrentEmpList.Item("chk", intRowCheck).Value = 0
                Next
                ' This assignment replaces the filter set above, and Dt_Record is taken again from
                ' the new view.
                DT_Employee.DefaultView.RowFilter = tempFilterString & strFilter1 & strfilter2 & strCatfilter & stempgrp & strGrd & strDesign & strleavegrp & strHoliday & strShift
                Dt_Record = DT_Employee.DefaultView.ToTable.Copy()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

End Class
