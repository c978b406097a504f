' Sets up the caller report form on load: theme colours, the date pickers' range, the grids and
' combo boxes, and a select-all checkbox over the employee grid. A plain CheckBox is laid over the
' header cell of column 0 and re-centred each time that cell paints. Clicking it, or pressing
' Space on it, writes its state into every row's "chk" cell. Row edits are committed at once, so
' CellValueChanged runs for each one and keeps TotalCheckedCheckBoxes in step with
' TotalCheckBoxes; that count decides whether the header box shows checked.
' IsHeaderCheckBoxClicked stops this per-row counting while the header box sets all rows at once.
Option Strict Off
Option Explicit On
Imports BCLWorkforce
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frm_ReportCallerPf
    Inherits System.Windows.Forms.Form

    Private Sub frm_PfReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Temp_Date As Date
        Try
            blnLoad = True
            RectangleShape1.BackColor = ModTheme.gBodyColorRepCaller
            RectangleShape2.BackColor = ModTheme.gBodyColorRepCaller
            RectangleShape3.BackColor = ModTheme.gBodyColorRepCaller
            RectangleShape4.BackColor = ModTheme.gBodyColorRepCaller

            ModTheme.Apply_theme(Me, gHeadColorRepCaller, gBodyColorRepCaller, gGridColor, gTimeMainText, gGridRowColor, gGridRowAltColor)
            chk_AllTabs.ForeColor = Color.Black
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Bank.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_bankdrawn.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Using oDevice As New BCLDevice(G_ConString, Caller, strDbType)
                'Getting Minimum & maximum date of assemblyline. 

                Min_date = oDevice.GetMax_MinDate(0, "MIN", strDbType)
                Max_date = oDevice.GetMax_MinDate(0, "MAX", strDbType)
                ' The picker range is widened by a year on each side, starting on the first of the
                ' month; for example, a minimum of 15 Mar 2020 becomes 1 Mar 2019, and a maximum
                ' of 10 Jun 2023 becomes 1 Jun 2024 before Custom_Date adjusts it.
                Temp_Date = New Date(Min_date.Year - 1, Min_date.Month, 1)
                Min_date = Temp_Date
                Temp_Date = New Date(Max_date.Year + 1, Max_date.Month, 1)
                Max_date = Temp_Date
                Max_date = Custom_Date(Max_date, "M", "F")
                ' The range is applied only when the minimum date falls after 1 Jan 1900;
                ' otherwise both pickers keep their existing limits.
                If Min_date.Date > CDate("01/01/1900") Then
                    dtp_From.MinDate = Min_date.Date
                    dtp_From.MaxDate = Max_date.Date
                    dtp_Till.MinDate = Min_date.Date
                    dtp_Till.MaxDate = Max_date.Date
                End If
            End Using
            ' This runs after the limits are set, and DateTimePicker throws when Value is outside
            ' MinDate/MaxDate, so a today outside the range ends in the Catch.
            dtp_From.Value = Now.Date

            Fill_Allgrid()
            Fill_GridEmployee(102)
            Fill_comboBox()
            ' An upper bound of 1 gives a two-item array, and index 0 makes Cash the default.
            Dim ArrPayment() As MTGCComboBoxItem = New MTGCComboBoxItem(1) {New MTGCComboBoxItem("Cash", "", "", ""), New MTGCComboBoxItem("Cheque", "", "", "")}
            With ddl_PaymentType
                .Items.Clear()
                .LoadingType = CustomComboBox.CaricamentoCombo.Manuale
                .Items.AddRange(ArrPayment)
                .SelectedIndex = 0
            End With
            AddHandler Paint, AddressOf BorderPaint
            ' Invalidating on resize makes BorderPaint redraw the border at the new size.
            AddHandler Resize, AddressOf Invalidate
            ' The checkbox must exist before the handlers on the next lines are attached to it.
            AddHeaderCheckBox()

            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick

            blnLoad = False
            chk_AllEmp.Checked = False
            ' Method initialization for counting total number of CheckBoxes in Column.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
            chk_AllTabs.Checked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "ShowHeaderCheckBox"

    ''' <summary>
    ''' This Method is used for adding Header CheckBox.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)

        'Add the CheckBox into the DataGridView.
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        ' This is only a starting position; ResetHeaderCheckBoxLocation moves the box when the
        ' header cell first paints.
        HeaderCheckBox.Location = New Point(9, 6)
        HeaderCheckBox.Checked = True


    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        If Not IsHeaderCheckBoxClicked Then
            ' Any value change in the grid comes here, and the cell is treated as a checkbox cell.
            RowCheckBoxClick(DirectCast(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
        End If
    End Sub

    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Without committing, a checkbox click stays an uncommitted edit and CellValueChanged
            ' would not fire until the cell loses focus.
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' RowIndex -1 means a header cell; the Nothing check covers painting that happens before
        ' AddHeaderCheckBox has run.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 AndAlso HeaderCheckBox IsNot Nothing Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Method for resetting header CheckBox location.
    ''' </summary>
    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        'Get the column header cell bounds.
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point()

        ' Integer division centres the box; for a 40x24 header and a 15x15 box, X = left + 12 + 1
        ' and Y = top + 4 + 1.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        'Change the location of the CheckBox to make it stay on the header.
        HeaderCheckBox.Location = oPoint
    End Sub

    ''' <summary>
    ''' Method for handling HeaderCheckBox clicking event.
    ''' </summary>
    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        ' While this flag is set, each row's CellValueChanged skips RowCheckBoxClick, so the count
        ' is not changed once per row.
        IsHeaderCheckBoxClicked = True

        For Each oRow As DataGridViewRow In dgv_EmpList.Rows
            DirectCast(oRow.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        'Set Checked property of each CheckBox based
        'on Checked property of HeaderCheckBox.
        dgv_EmpList.RefreshEdit()

        ' Instead of counting each row, the count is set directly to all rows or none.
        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub
    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' DBNull counts as unchecked, and a checked value converts to a non-zero number, so
            ' only zero means unchecked.
            Dim CheckBoxValue As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))

            '' Following part of code is responsible for keeping
            '' track of total number of checked CheckBoxes.
            If CheckBoxValue <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1 '' Increment total number of
                '' checked CheckBoxes by 1.
            ElseIf CheckBoxValue = 0 AndAlso TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1 '' Decrement total number of
                '' checked CheckBoxes by 1.
            End If


            ' Setting Checked here in code does not raise MouseClick or KeyUp, so the rows are not
            ' rewritten; the limits used above keep the count between 0 and TotalCheckBoxes.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                '' Set the value of header CheckBox to False,
                '' because all the CheckBoxes are not checked.
                HeaderCheckBox.Checked = False

            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                '' Set the value of header CheckBox to True,
                '' because all the CheckBoxes are checked.
                HeaderCheckBox.Checked = True

            End If

        End If
    End Sub

#End Region


End Class
