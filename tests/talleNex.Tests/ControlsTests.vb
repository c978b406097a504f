Imports System.Windows.Forms

''' <summary>The program's custom controls, set up as the forms set them up.</summary>
Public Class ControlsTests

    ''' <summary>Hands a typed character to the box's own key handling, as a key press does.</summary>
    Private Class TypedTextBox
        Inherits CustomTextBox.CustomTextBox

        ''' <summary>
        ''' OnKeyPress is protected, so this subclass reaches it. Takes is True when the box leaves
        ''' the key unhandled, meaning the character would be typed; a refused character comes back
        ''' with Handled set, so "a" on a numeric box gives False.
        ''' </summary>
        Public Function Takes(ByVal c As Char) As Boolean
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            Return Not e.Handled
        End Function
    End Class

    ' frm_LeaveGroup's numeric boxes: KTB_NUMERIC with no decimals.
    <Fact>
    Public Sub NumericTextBoxRefusesLettersAndADecimalPoint()
        Using box As New TypedTextBox()
            ' InputType and Precision are both set before the first character. With no decimals,
            ' "." is refused even though it belongs to a number.
            box.InputType = CustomTextBox.CustomTextBox.KTB_INPUTTYPES_SETTINGS.KTB_NUMERIC
            box.Precision = CustomTextBox.CustomTextBox.KTB_PRECISION_SETTINGS.KTB_NO_DECIMALS
            Assert.False(box.Takes("a"c))
            Assert.True(box.Takes("7"c))
            Assert.False(box.Takes("."c))
            ' Backspace must still pass, or a user could not erase a digit from the keyboard.
            Assert.True(box.Takes(ControlChars.Back))
        End Using
    End Sub

    ' frmRoster_Master.Fill_Combo: the employee groups, shown by name, valued by id.
    <Fact>
    Public Sub ComboBoxFilledFromATableGivesTheChosenRowsValue()
        Dim groups As New DataTable()
        groups.Columns.Add("name")
        groups.Columns.Add("id", GetType(Integer))
        groups.Rows.Add("Staff", 3)
        groups.Rows.Add("Workers", 7)
        Using combo As New talleNex.CustomComboBox()
            ' In DataTable mode the combo builds its items from SourceDataTable, using the columns
            ' named in SourceDataString. The mode and the column names are set before the table is
            ' assigned, as the forms do.
            combo.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.DataTable
            ' The listed order decides the item's columns: Text/Col1 comes from "name" and Col2
            ' from "id".
            combo.SourceDataString = New String() {"name", "id"}
            combo.SourceDataTable = groups
            combo.ValueMember = "id"
            combo.SelectedIndex = 1
            Assert.Equal("Workers", combo.SelectedItem.Text)
            ' The id column is Integer, yet SelectedValue comes back as the text "7".
            Assert.Equal("7", combo.SelectedValue)
            ' Assigning the Integer 3 finds the "Staff" row, so the lookup matches the stored id
            ' and moves the selection to index 0.
            combo.SelectedValue = 3
            Assert.Equal(0, combo.SelectedIndex)
        End Using
    End Sub

    ' frmAddManual_Punch.Fill_AttendanceProcess_Grid: the Day Status column.
    <Fact>
    Public Sub GridComboColumnOffersItsItems()
        Dim days As New ArrayList From {"Full Day", "Half Day", "Qtr Day"}
        Using grid As New talleNex.CustomGridView.CustomGridView.CustomGridView()
            ' The ArrayList overload fixes the choices to these three strings, kept in their
            ' order.
            grid.CreateCombo("day_status", "Day Status", days, 70, False, True)
            Dim column As DataGridViewComboBoxColumn = CType(grid.Columns("day_status"), DataGridViewComboBoxColumn)
            Assert.Equal(days.ToArray(), column.Items.Cast(Of Object)().ToArray())
            ' The data property is the column name, so the combo column would bind to a day_status
            ' field of the grid's source.
            Assert.Equal("day_status", column.DataPropertyName)
        End Using
    End Sub

    ' frm_ReportCaller_Daily's employee list: a tick of a 0 row, committed again in CellValueChanged.
    <Fact>
    Public Sub GridTickCommittedInCellValueChangedIsWrittenOnce()
        Dim employees As New DataTable()
        employees.Columns.Add("chk", GetType(Integer))
        employees.Rows.Add(0)
        Using form As New Form(), grid As New talleNex.CustomGridView.CustomGridView.CustomGridView()
            form.Controls.Add(grid)
            grid.DataSource = employees
            ' The grid is bound before the check column is made, so the new column takes over the
            ' bound Integer field "chk".
            grid.CreateCheckBox("chk", "", 30, False, True, False, False)
            Dim changes As Integer = 0
            ' The handler commits again, as the form does. The cap of 5 stops the test looping for
            ' ever if each commit raised the event anew, and the count of 1 asserted below shows
            ' it is raised once.
            AddHandler grid.CellValueChanged, Sub(sender, e)
                                                  changes += 1
                                                  If changes < 5 Then grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                                              End Sub
            Dim cell As DataGridViewCheckBoxCell = CType(grid.Rows(0).Cells("chk"), DataGridViewCheckBoxCell)
            grid.CurrentCell = cell
            grid.BeginEdit(False)
            ' These two assignments do what a click on the box does: they give the editing cell
            ' its ticked value and mark it changed, so EndEdit commits it.
            cell.EditingCellFormattedValue = True
            cell.EditingCellValueChanged = True
            grid.EndEdit()
            Assert.Equal(1, changes)
            ' The tick is stored in the Integer column as 1, not as True.
            Assert.Equal(1, employees.Rows(0)("chk"))
        End Using
    End Sub

    ' UserControlMain's employee list: the table's Row_num is hidden by the column made as row_num.
    <Fact>
    Public Sub GridColumnReplacesTheDataColumnOfItsNameWhateverTheCase()
        Dim employees As New DataTable()
        employees.Columns.Add("Row_num")
        employees.Rows.Add("0001")
        Using form As New Form(), grid As New talleNex.CustomGridView.CustomGridView.CustomGridView()
            form.Controls.Add(grid)
            grid.DataSource = employees
            ' "row_num" matches the table's "Row_num" regardless of case. The grid therefore keeps
            ' one column rather than two, and that column is hidden.
            grid.CreateTextBox("row_num", "row_num", 50, False, False)
            Assert.Equal(1, grid.Columns.Count)
            Assert.False(grid.Columns(0).Visible)
        End Using
    End Sub

    ' UserControlMain's device list: CellEnter reads Dev_id and Dev_code from the columns Dev_Id and Dev_Code.
    <Fact>
    Public Sub GridFindsACellByColumnNameWhateverTheCase()
        Dim devices As New DataTable()
        devices.Columns.Add("Dev_Id")
        devices.Rows.Add("2")
        Using form As New Form(), grid As New talleNex.CustomGridView.CustomGridView.CustomGridView()
            form.Controls.Add(grid)
            grid.DataSource = devices
            grid.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
            ' The lookup by "Dev_id" reaches the column "Dev_Id", so cell access by name ignores
            ' case and reads "2" from row 0.
            Assert.Equal("2", grid.Item("Dev_id", 0).Value)
        End Using
    End Sub

    ' frmPunch_Correction on Access: the device column shows trim(Dev_name) of the punch's Dev_Code.
    <Fact>
    Public Sub GridLookupComboShowsAnExpression()
        Dim cs As String = NewDatabase()
        ' The trailing spaces give trim(Dev_name) something to remove, so "Gate  " must show as
        ' "Gate".
        Execute(cs, "update device_info set Dev_name='Gate  ' where Dev_Code='1'")
        Using form As New Form(), grid As New talleNex.CustomGridView.CustomGridView.CustomGridView()
            Dim punches As New DataTable()
            punches.Columns.Add("dev_id")
            punches.Rows.Add("1")
            form.Controls.Add(grid)
            grid.DataSource = punches
            ' This overload reads its items from device_info on the connection string, shows
            ' trim(Dev_name) and keys on Dev_Code. The punch's dev_id "1" therefore finds the
            ' edited device.
            grid.CreateCombo("dev_id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", cs, "", 150, False, True, "A")
            Assert.Equal("Gate", grid.Rows(0).Cells("dev_id").FormattedValue)
        End Using
    End Sub

    ' UserControl_Attendance's employee list: its tick column, added and moved to the front after binding.
    <Fact>
    Public Sub GridTickColumnMovedAfterBindingReadsItsOwnField()
        Dim employees As New DataTable()
        employees.Columns.Add("Employee Code")
        employees.Rows.Add("E1")
        Using form As New Form(), grid As New talleNex.CustomGridView.CustomGridView.CustomGridView()
            form.Controls.Add(grid)
            grid.DataSource = employees
            ' The column joins the table after binding, then gets its grid column, then SetOrdinal
            ' moves it to the front. The two asserts check that each cell still reads its own
            ' field after the move: 1 for chk and "E1" for the code.
            employees.Columns.Add("chk", GetType(Integer)).DefaultValue = 0
            employees.Rows(0)("chk") = 1
            grid.CreateCheckBox("chk", "", 30, False, True, False, False)
            employees.Columns("chk").SetOrdinal(0)
            Assert.Equal(1, grid.Rows(0).Cells("chk").Value)
            Assert.Equal("E1", grid.Rows(0).Cells("Employee Code").Value)
        End Using
    End Sub

    ' Leave Entry from Employee Master: the balance grid, RoyalBlue and White in its designer, on
    ' the theme's white rows, writes its numbers in a colour other than white.
    <Fact>
    Public Sub LeaveBalanceIsNotWrittenWhiteOnTheThemesWhiteRows()
        ' The leave data this form reads comes from LeaveTests.LeaveSession, and the 12.00 balance
        ' asserted below rests on it.
        LeaveTests.LeaveSession(New Date(Today.Year, 1, 1), 10)
        ' These theme colours are module state read when the form's grids are drawn, so they are
        ' set before the form is made.
        talleNex.ModTheme.gGridRowColor = Drawing.Color.White ' as TimeMain1 sets them
        talleNex.ModTheme.gGridRowAltColor = Drawing.Color.FromArgb(255, 255, 128)
        Using form As New talleNex.frmLevEntry("NEW", "Employee Leave Entry", 1, Nothing, "LEAVEFROM_EMP", Today, Today, "Asha", 1, "ACCESS")
            form.Show()
            Dim balance As DataGridViewCell = Find(Of DataGridView)(form, "dgv_LeaveBalance").Rows(0).Cells("balance")
            Assert.Equal("12.00", balance.FormattedValue)
            Assert.Equal(Drawing.Color.White, balance.InheritedStyle.BackColor)
            ' Colours are compared by ARGB because Color equality also compares names, and a named
            ' White would differ from an equal ARGB value.
            Assert.NotEqual(Drawing.Color.White.ToArgb(), balance.InheritedStyle.ForeColor.ToArgb())
        End Using
    End Sub

    ' frmAddManual_Punch's device list names company_nm, which GetDevice doesn't select.
    <Fact>
    Public Sub ComboLeavesAColumnTheTableLacksEmpty()
        Dim devices As New DataTable()
        devices.Columns.Add("Dev_Name")
        devices.Columns.Add("Dev_Code")
        devices.Rows.Add("Gate", "2")
        Using combo As New talleNex.CustomComboBox()
            combo.LoadingType = talleNex.CustomComboBox.CaricamentoCombo.DataTable
            ' company_nm is not a column of the table. The combo leaves Col2 empty instead of
            ' failing, and Col3 still takes Dev_Code "2".
            combo.SourceDataString = New String() {"Dev_Name", "company_nm", "Dev_Code"}
            combo.SourceDataTable = devices
            combo.SelectedIndex = 0
            Assert.Equal({"Gate", "", "2"}, {combo.SelectedItem.Col1, combo.SelectedItem.Col2, combo.SelectedItem.Col3})
        End Using
    End Sub
End Class
