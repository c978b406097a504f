' Lets the user type a formula, turn it into one amount for the chosen allowance, and record that
' amount for the ticked employees. The formula box accepts only digits, operators, brackets and
' the decimal point. Any edit invalidates an earlier result and re-enables Validate. Validate
' sends the formula text to BCLCommonMaster.GetMasterByName and shows the returned "Column1"
' value, either to two decimals or as a whole number. ApplyToEmp packs the allowance id, the shown
' result and an XML list of ticked employee ids into one row for AddMaster. Filter grids for
' company, department, designation, grade, shift, employee group and pay group each have
' select-all boxes, search boxes and column-driven search labels, and several handlers do nothing
' while blnLoad is set.
Imports BCLWorkforce
Imports System.IO

Partial Public Class Frm_ApplyRateToAlw
    Inherits System.Windows.Forms.Form

#Region "Common Function"
    ''' <summary>
    ''' Returns True only when AddMaster reports success. It returns False when AddMaster fails, and
    ''' also when any exception is caught, after the error has been shown.
    ''' </summary>
    Public Function ApplyToEmp() As Boolean
        Dim DsCommon As New DataSet
        Dim dt_EmpList As New DataTable
        Dim strMasterXML As Object = New System.Text.StringBuilder
        Dim dr_MasterInfo As DataRow
        Dim stremp_Table As String
        Dim i As Integer
        Dim drow As DataRow
        Try
            ' These three columns are the shape AddMaster receives. Amount is Decimal, so the text
            ' assigned below is converted: "12.50" is stored as 12.50, and non-numeric text throws
            ' into the Catch.
            DsCommon.Tables.Add("Master_info")
            DsCommon.Tables("Master_info").Columns.Add("Emp_Table", GetType(String))
            DsCommon.Tables("Master_info").Columns.Add("Amount", GetType(Decimal))
            DsCommon.Tables("Master_info").Columns.Add("Alw_Id", GetType(Integer))

            dr_MasterInfo = DsCommon.Tables(0).NewRow()
            Call Get_Master_Id()


            dr_MasterInfo("Alw_Id") = intAlw_ID
            ' The stored amount is the result shown on screen, not the formula. With round-off
            ' ticked, it is the whole number that Validate displayed.
            dr_MasterInfo("Amount") = txt_Result.Text.Trim
            dt_EmpList.Columns.Add("employee_id", GetType(String))

            ' Only rows whose chk cell is not DBNull and equals 1 are collected. If no row
            ' qualifies, the table still serializes, just with no employee rows.
            For i = 0 To dgv_EmpList.RowCount - 1
                If Not IsDBNull(dgv_EmpList.Item("chk", i).Value) Then
                    If dgv_EmpList.Item("chk", i).Value = 1 Then
                        drow = dt_EmpList.NewRow
                        drow("employee_id") = dgv_EmpList.Item("employee_id", i).Value
                        dt_EmpList.Rows.Add(drow)
                    End If
                End If
            Next
            ' DataTable.WriteXml refuses a table with no name. The name also becomes the element
            ' wrapping each row, so one ticked id gives one Emp element holding an employee_id
            ' element.
            dt_EmpList.TableName = "Emp"
            stremp_Table = ""

            ' StringWriter yields the XML as text so it fits the String column Emp_Table.
            Using oWriter As New StringWriter()
                dt_EmpList.WriteXml(oWriter)
                stremp_Table = oWriter.ToString()
            End Using
            dr_MasterInfo("Emp_Table") = stremp_Table
            DsCommon.Tables("Master_info").Rows.Add(dr_MasterInfo)

            ' The Using block disposes the master object on every path, including the Exit
            ' Function in the failure branch.
            Using Master As New BCLWorkforce.BCLCommonMaster(G_ConString, strFrmTag, strDBType, 0)
                If Master.AddMaster(DsCommon, strDBType) = True Then
                    ApplyToEmp = True
                Else
                    ApplyToEmp = False
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

#End Region


#Region "Form Related Event"
    ''' <summary>
    ''' Blocks at the keyboard any character outside + - * / ( ) . digits and control keys such as
    ''' Backspace. Char.IsNumber also admits other Unicode numeric characters, and pasted text does
    ''' not raise KeyPress, so ValidateFormula still has to check the whole formula.
    ''' </summary>
    Private Sub txt_Formula_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Formula.KeyPress
        Try
            ' Handled = False lets the character into the box, while Handled = True swallows it.
            If e.KeyChar = "+" Or e.KeyChar = "-" Or e.KeyChar = "*" Or e.KeyChar = "/" Or e.KeyChar = "(" Or e.KeyChar = ")" Or e.KeyChar = "." Then
                e.Handled = False
            ElseIf Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Formula_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_Formula.TextChanged
        Try
            ' Rejects only a closing bracket with no opening bracket anywhere. For example, "5)"
            ' clears the box, but unbalanced text such as "(1))" passes here and is left to
            ' ValidateFormula. Clearing the text raises this event again with "", which passes.
            If InStr(txt_Formula.Text, ")") > 0 And InStr(txt_Formula.Text, "(") = 0 Then
                MessageBox.Show("There is no opening bracket", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Formula.Text = ""
                Exit Sub
            End If
            Dim dt As New DataTable
            If ddl_Allowance.Text.Length > 0 Then
                ' Row 0 of the filtered copy is taken as the allowance record. If no row matches,
                ' Rows(0) throws and the error is shown. The default view of dt_Alw_Ded stays
                ' filtered to this name afterwards.
                dt_Alw_Ded.DefaultView.RowFilter = "name='" & ddl_Allowance.Text.Trim & "'"
                dt = dt_Alw_Ded.DefaultView.ToTable
                If dt.Rows(0).Item("calculation_style") = "Percent" Then
                    ' Val reads only the leading number: "150*2" gives 150 and "(150)" gives 0.
                    ' Answering No clears the formula, so the percentage above 100 is not kept.
                    If Val(txt_Formula.Text) > 100 Then
                        If MessageBox.Show("Do you really want to make the percentage of " & dt.Rows(0).Item("name").ToString & " greater than 100", "Warning", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                            txt_Formula.Text = ""
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' A disabled Validate button marks a validated result. Any edit after that clears the
            ' result and re-enables the button, so the new formula must be validated again.
            If btn_Validate.Enabled = False Then
                txt_Result.Text = ""
            End If
            btn_Validate.Enabled = True
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs Validate so the shown result switches between rounded and two-decimal form. With a
    ''' blank formula, this shows the blank-formula message.
    ''' </summary>
    Private Sub chkRoundOff_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRoundOff.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            btn_Validate_Click(sender, e)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception in this handler, including a bad conversion or an empty result table, is
    ''' reported as "Invalid Formula" rather than through ShowErrorMessage.
    ''' </summary>
    Private Sub btn_Validate_Click(sender As System.Object, e As System.EventArgs) Handles btn_Validate.Click
        Dim dt As New DataTable
        Try
            If ddl_Allowance.Text.Length = 0 Then
                MessageBox.Show("Select allowance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If txt_Formula.Text = "" Then
                MessageBox.Show("Formula cannot be blank", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If ValidateFormula() = True Then
                Using Master As New BCLCommonMaster(G_ConString, strFrmTag, strDBType, intGlobalUserID)
                    dt = Master.GetMasterByName(txt_Formula.Text, 0, 0, strDBType).Tables(0)
                End Using
                Dim value As Decimal = 0
                Dim optvalue As Integer = 0
                ' Worked example: Column1 "1234.567" gives value 1234.57. Convert.ToInt32 rounds
                ' Decimal to the nearest integer with ties to even, so optvalue is 1235, while 2.5
                ' gives 2 and 3.5 gives 4. A value beyond the Int32 range throws and ends as
                ' "Invalid Formula".
                value = CDec(dt.Rows(0).Item("Column1").ToString)
                value = Math.Round(value, 2)
                optvalue = Convert.ToInt32(value)
                If chkRoundOff.Checked = True Then
                    txt_Result.Text = optvalue
                Else
                    txt_Result.Text = value
                End If
                ' The length limit is checked on the integer form even when round-off is off, so
                ' 123456789.4 is refused because "123456789" has nine characters. The minus sign
                ' counts too, so -12345678 is also refused.
                If Len(CStr(optvalue)) > 8 Then
                    MessageBox.Show("Amount exceeded maximum limit. Please check formula", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txt_Result.Text = ""
                    btn_Validate.Enabled = True
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' Disabling the button records that the result matches the formula.
            ' txt_Formula_TextChanged relies on this when deciding to clear the result.
            btn_Validate.Enabled = False
        Catch ex As Exception
            MessageBox.Show("Invalid Formula", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads everything tied to the allowance: the result label, the master id, the employee grid
    ''' and the pay-group filter. It then resets the formula and result. Setting txt_Formula.Text to
    ''' "" raises TextChanged first, and only afterwards is the result cleared here.
    ''' </summary>
    Private Sub ddl_Allowance_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_Allowance.SelectedIndexChanged
        If blnLoad Then Exit Sub
        Try
            Dim dt As New DataTable
            If ddl_Allowance.Text.Length > 0 Then
                dt_Alw_Ded.DefaultView.RowFilter = "name='" & ddl_Allowance.Text.Trim & "'"
                dt = dt_Alw_Ded.DefaultView.ToTable
                ' Calculation styles other than "Amount" or "Percent" leave the label text
                ' unchanged.
                If dt.Rows(0).Item("calculation_style") = "Amount" Then
                    lbl_result.Text = "Result (Amount)"
                ElseIf dt.Rows(0).Item("calculation_style") = "Percent" Then
                    lbl_result.Text = "Result (Percent)"
                End If
            End If
            Call Get_Master_Id()
            Call FillGrid()
            Call FilterEmpPayGrp()
            txt_Formula.Text = ""
            btn_Validate.Enabled = True
            txt_Result.Text = ""
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the header box's Boolean into every employee row's chk cell. ApplyToEmp later reads
    ''' these cells.
    ''' </summary>
    Private Sub chkAll_Emp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAll_Emp.CheckedChanged
        Try
            Dim Drow As DataGridViewRow
            For Each Drow In dgv_EmpList.Rows
                Drow.Cells("chk").Value = chkAll_Emp.Checked
            Next
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes and ValidateFormula succeeds. Each failed check
    ''' shows its own message and returns the default False. The employee check counts grid rows,
    ''' ticked or not.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Try
            If ddl_Allowance.Text.Length = 0 Then
                MessageBox.Show("Select allowance", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If txt_Formula.Text = "" Then
                MessageBox.Show("Formula cannot be blank", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If txt_Result.Text = "" Then
                MessageBox.Show("Please validate the formula", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ' Val reads the leading number of the result text, so "-5" is refused, while "" was
            ' already caught by the check above.
            If Val(txt_Result.Text) < 0 Then
                MessageBox.Show("You cannot apply negative value", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If dgv_EmpList.RowCount = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
            If ValidateFormula() = True Then
                CheckControl = True
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Emptying the box raises txt_SearchComp_TextChanged, which reruns the company search with
    ''' empty text. The other clear buttons below work the same way for their own boxes.
    ''' </summary>
    Private Sub btn_ClearComp_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty

    End Sub

    Private Sub btn_ClearDept_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearDept.Click
        txt_SearchDept.Text = String.Empty

    End Sub

    Private Sub btn_ClearDesg_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearDesg.Click
        txt_SearchDesg.Text = String.Empty

    End Sub

    Private Sub btn_ClearEmpGroup_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearEmpGroup.Click
        txt_SearchEmpGroup.Text = String.Empty

    End Sub

    Private Sub btn_ClearGrade_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty

    End Sub

    Private Sub btn_ClearPayGrp_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearPayGrp.Click
        txt_SearchPayGrp.Text = String.Empty

    End Sub



    Private Sub btn_ClearShiftGroup_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty

    End Sub

    Private Sub btn_ClearShift_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty

    End Sub

#End Region

#Region "Grid CheckBox Checked Click"
    ''' <summary>
    ''' Unlike the other select-all handlers, this one does not refilter employees. It points
    ''' Dt_SearchCompany at Dt_company itself, so the New DataTable made just before is replaced at
    ''' once and both names refer to one table.
    ''' </summary>
    Private Sub chk_AllComp_Click(sender As System.Object, e As System.EventArgs) Handles chk_AllComp.Click
        For Each Drow As DataGridViewRow In dgv_Company.Rows
            Drow.Cells("chk").Value = chk_AllComp.Checked
        Next
        Dt_SearchCompany = New DataTable
        Dt_SearchCompany = Dt_company
    End Sub

    ''' <summary>
    ''' Refiltering right after ticking keeps the employee list in line with the new department
    ''' selection. The designation, employee-group and grade handlers follow the same pattern.
    ''' </summary>
    Private Sub chk_AllDept_Click(sender As System.Object, e As System.EventArgs) Handles chk_AllDept.Click
        For Each Drow As DataGridViewRow In dgv_Department.Rows
            Drow.Cells("chk").Value = chk_AllDept.Checked
        Next
        Call FilterEmployee()
    End Sub

    Private Sub chk_AllDesig_Click(sender As System.Object, e As System.EventArgs) Handles chk_AllDesig.Click
        For Each Drow As DataGridViewRow In dgv_Designation.Rows
            Drow.Cells("chk").Value = chk_AllDesig.Checked
        Next
        Call FilterEmployee()
    End Sub

    Private Sub chk_AllEmpGrp_Click(sender As System.Object, e As System.EventArgs) Handles chk_AllEmpGrp.Click
        For Each Drow As DataGridViewRow In dgv_EmpGroup.Rows
            Drow.Cells("chk").Value = chk_AllEmpGrp.Checked
        Next
        Call FilterEmployee()
    End Sub

    Private Sub chk_AllGrade_Click(sender As Object, e As EventArgs) Handles chk_AllGrade.Click
        For Each Drow As DataGridViewRow In dgv_Grade.Rows
            Drow.Cells("chk").Value = chk_AllGrade.Checked
        Next
        Call FilterEmployee()
    End Sub

    ''' <summary>
    ''' Pay groups drive FilterEmpPayGrp instead of FilterEmployee, which is the same call made when
    ''' the allowance changes.
    ''' </summary>
    Private Sub chk_AllPayGrp_Click(sender As System.Object, e As System.EventArgs) Handles chk_AllPayGrp.Click
        For Each Drow As DataGridViewRow In dgv_PayGrp.Rows
            Drow.Cells("chk").Value = chk_AllPayGrp.Checked
        Next
        Call FilterEmpPayGrp()

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub chk_AllShift_Click(sender As Object, e As EventArgs)
        For Each DRow As DataGridViewRow In dgv_Shift.Rows
            DRow.Cells("chk").Value = chk_AllShift.Checked
        Next
        FilterEmployee()
    End Sub

#End Region

    ''' <summary>
    ''' Clearing the pages before re-adding them keeps a fixed order and avoids duplicate pages.
    ''' Ticked shows all nine pages, while unticked keeps only formula, pay group and employee.
    ''' Removed pages stay in their fields, so they can be shown again.
    ''' </summary>
    Private Sub chk_AllTabs_Click(sender As Object, e As EventArgs) Handles chk_AllTabs.Click
        Try
            If blnLoad Then Exit Sub
            If chk_AllTabs.Checked Then
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Formula)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_EmpGroup)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Formula)
                TC_Filteration.TabPages.Add(tp_PayGrp)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Master Search And Cell Enter Event"

    ''' <summary>
    ''' Each search handler passes its full table, its grid, the shared strFieldNm, its own box and
    ''' its search table to Search_Master_TextChanged.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad Then Exit Sub
            ' Remembers the entered column; each search box filters on its own grid's current column,
            ' and on strFieldNm only when that grid has none.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            ' The label shows the header text of the entered column, so the user can see which
            ' column the next search will use.
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed in the grid are passed with the company search box to Data_Grid_KeyPress. The
    ''' department, designation and employee-group grids do the same with their own boxes.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDept_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Call Search_Master_TextChanged(dt_department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDesg_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchDesg.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesg, Dt_SearchDesignation)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            lbl_SearchDesg.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchDesg, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchEmpGroup_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_SearchEmpGroup.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_EmpGrp, dgv_EmpGroup, strFieldNm, txt_SearchEmpGroup, Dt_SearchEmpGrp)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGroup_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpGroup.Columns(e.ColumnIndex).Name
            lbl_SearchEmpGroup.Text = "Search " & dgv_EmpGroup.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' A checkbox tick normally stays uncommitted until the cell loses focus. Committing on the
    ''' dirty state puts the new value in the cell at once, so FilterEmployee sees it immediately.
    ''' Other cell types are left to normal editing.
    ''' </summary>
    Private Sub dgv_EmpGroup_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_EmpGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf dgv_EmpGroup.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                FilterEmployee()
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpGroup_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpGroup.KeyPress
        Try
            Call Data_Grid_KeyPress(txt_SearchEmpGroup, e.KeyChar)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler is also attached to btn_ClearGrade.TextChanged, so a change to that button's
    ''' text reruns the grade search as well.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(sender As Object, e As EventArgs) Handles btn_ClearGrade.TextChanged, txt_SearchGrade.TextChanged
        Try
            Call Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
