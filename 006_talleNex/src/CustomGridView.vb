Imports System.ComponentModel
Imports System.Globalization

Namespace CustomGridView.CustomGridView

    ''' <summary>
    ''' The program's grid. The forms build its columns with the Create methods: the first argument
    ''' names the column and the data column it shows, then come its header, its width (0 hides it),
    ''' whether it is read-only and whether it is visible. Creating a column again replaces the one
    ''' of that name, the one the data source made included. GridDateFormat writes the dates of the
    ''' columns with no format of their own; CellEditColorBegin colours a cell while it is edited and
    ''' CellEditColorAfter a cell once edited. CellBackgroundColor and CellForeColor stay apart from
    ''' the cells' styles, as the designers show (Comp-Off Encash's DefaultCellStyle keeps Window and
    ''' ControlText beside RoyalBlue and White, Employee Master's deductions Bisque beside SeaShell):
    ''' the cells take the colours of their rows, which the theme sets, and the grid's text and
    ''' selection colours, so Leave Entry's RoyalBlue and White grids show dark text on the theme's
    ''' white rows.
    ''' </summary>
    Public Class CustomGridView
        Inherits DataGridView

        Public Property GridDateFormat As String
        Public Property CellEditColorBegin As Color
        Public Property CellEditColorAfter As Color
        Public Property CellBackgroundColor As Color
        Public Property CellForeColor As Color

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Private Function AddColumn(ByVal column As DataGridViewColumn, ByVal name As String, ByVal header As String,
                                   ByVal width As Integer, ByVal isReadOnly As Boolean, ByVal visible As Boolean) As DataGridViewColumn
            ' A column's name matches without case, as in .NET; Mono's Columns.Contains minds case.
            For Each old As DataGridViewColumn In Columns.Cast(Of DataGridViewColumn)().Where(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)).ToList()
                Columns.Remove(old)
            Next
            column.Name = name
            column.DataPropertyName = name
            column.HeaderText = header
            column.Width = Math.Max(width, column.MinimumWidth)
            column.ReadOnly = isReadOnly
            column.Visible = visible AndAlso width > 0
            Columns.Add(column)
            Return column
        End Function

        Public Sub CreateTextBox(ByVal name As String, ByVal header As String, ByVal width As Integer,
                                 Optional ByVal isReadOnly As Boolean = False, Optional ByVal visible As Boolean = True)
            AddColumn(New DataGridViewTextBoxColumn(), name, header, width, isReadOnly, visible)
        End Sub

        Public Sub CreateCheckBox(ByVal name As String, ByVal header As String, ByVal width As Integer, ByVal isReadOnly As Boolean,
                                  Optional ByVal visible As Boolean = True, Optional ByVal threeState As Boolean = False,
                                  Optional ByVal frozen As Boolean = False)
            Dim column As New DataGridViewCheckBoxColumn() With {.CellTemplate = New NumberCheckBoxCell(), .ThreeState = threeState}
            AddColumn(column, name, header, width, isReadOnly, visible).Frozen = frozen
        End Sub

        ''' <summary>A drop-down column offering the given items.</summary>
        Public Sub CreateCombo(ByVal name As String, ByVal header As String, ByVal items As ArrayList, ByVal width As Integer,
                               ByVal isReadOnly As Boolean, ByVal visible As Boolean)
            Dim column As New DataGridViewComboBoxColumn()
            column.Items.AddRange(items.ToArray())
            AddColumn(column, name, header, width, isReadOnly, visible)
        End Sub

        ''' <summary>
        ''' A drop-down column offering the displayMember of the rows of table that condition (a
        ''' where and order clause) selects, and storing their valueMember. dbType is the first
        ''' letter of the database type: A(ccess), S(QL Server) or O(racle).
        ''' </summary>
        Public Sub CreateCombo(ByVal name As String, ByVal header As String, ByVal table As String, ByVal displayMember As String,
                               ByVal valueMember As String, ByVal connectionString As String, ByVal condition As String,
                               ByVal width As Integer, ByVal isReadOnly As Boolean, ByVal visible As Boolean, ByVal dbType As String)
            Dim column As New DataGridViewComboBoxColumn() With {.CellTemplate = New LookupComboBoxCell()}
            Dim type As String = If(dbType.ToUpper = "S", "SQL", If(dbType.ToUpper = "A", "ACCESS", "ORACLE"))
            Dim ds As DataSet = GetdataSet("SELECT " & valueMember & ", " & displayMember & " FROM " & table & " " & condition, connectionString, type)
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                ' A shown expression (frmPunch_Correction's trim(Dev_name) on Access) comes back
                ' under a name of the provider's: the second column is the one shown.
                If Not ds.Tables(0).Columns.Contains(displayMember) AndAlso ds.Tables(0).Columns.Count > 1 Then ds.Tables(0).Columns(1).ColumnName = displayMember
                column.DataSource = ds.Tables(0)
                column.DisplayMember = displayMember
                column.ValueMember = valueMember
            End If
            AddColumn(column, name, header, width, isReadOnly, visible)
        End Sub

        ''' <summary>A date column edited with a date picker; format is the picker's and the cells' format.</summary>
        Public Sub CreateDatePicker(ByVal name As String, ByVal header As String, ByVal width As Integer, ByVal isReadOnly As Boolean,
                                    ByVal visible As Boolean, ByVal format As String)
            Dim column As New CalendarColumn()
            column.DefaultCellStyle.Format = format
            AddColumn(column, name, header, width, isReadOnly, visible)
        End Sub

        ''' <summary>An unbound column of buttons showing text.</summary>
        Public Sub CreateButton(ByVal text As String, ByVal width As Integer, ByVal isReadOnly As Boolean, Optional ByVal visible As Boolean = True)
            ' Mono sets a button or link text only on a column that is already in a grid.
            Dim column As DataGridViewButtonColumn = CType(AddColumn(New DataGridViewButtonColumn(), text, "", width, isReadOnly, visible), DataGridViewButtonColumn)
            column.DataPropertyName = ""
            column.Text = text
            column.UseColumnTextForButtonValue = True
        End Sub

        ''' <summary>A column of links showing text; linkBehavior is a LinkBehavior value.</summary>
        Public Sub CreateLinkButton(ByVal name As String, ByVal header As String, ByVal text As String, ByVal width As Integer,
                                    ByVal isReadOnly As Boolean, ByVal visible As Boolean, ByVal linkBehavior As Integer)
            Dim column As DataGridViewLinkColumn = CType(AddColumn(New DataGridViewLinkColumn(), name, header, width, isReadOnly, visible), DataGridViewLinkColumn)
            column.Text = text
            column.UseColumnTextForLinkValue = True
            column.LinkBehavior = CType(linkBehavior, LinkBehavior)
        End Sub

        ''' <summary>A column of images; layout is a DataGridViewImageCellLayout value.</summary>
        Public Sub CreateImageColumn(ByVal name As String, ByVal header As String, ByVal layout As Integer, ByVal width As Integer,
                                     ByVal isReadOnly As Boolean, ByVal visible As Boolean)
            Dim column As New DataGridViewImageColumn() With {.ImageLayout = CType(layout, DataGridViewImageCellLayout)}
            AddColumn(column, name, header, width, isReadOnly, visible)
        End Sub

        ' Mono's grid does not write the column text of a link column: the grid does it.
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            Dim link As DataGridViewLinkColumn = TryCast(Columns(e.ColumnIndex), DataGridViewLinkColumn)
            If link IsNot Nothing AndAlso link.UseColumnTextForLinkValue Then
                e.Value = link.Text
                e.FormattingApplied = True
            ElseIf Not String.IsNullOrEmpty(GridDateFormat) AndAlso TypeOf e.Value Is Date AndAlso String.IsNullOrEmpty(e.CellStyle.Format) Then
                e.Value = CDate(e.Value).ToString(GridDateFormat, CultureInfo.InvariantCulture)
                e.FormattingApplied = True
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        Private cellDirty As Boolean

        ''' <summary>
        ''' Whether the current cell holds an edit not yet committed. Mono's grid never marks a cell
        ''' dirty: NotifyCurrentCellDirty marks it and raises CurrentCellDirtyStateChanged, as in
        ''' .NET (a tick clicked calls it; frmUserAccess spreads a Full tick in that handler).
        ''' </summary>
        Public Shadows ReadOnly Property IsCurrentCellDirty As Boolean
            Get
                Return cellDirty
            End Get
        End Property

        Public Overrides Sub NotifyCurrentCellDirty(ByVal dirty As Boolean)
            MyBase.NotifyCurrentCellDirty(dirty)
            If dirty = cellDirty Then Return
            cellDirty = dirty
            OnCurrentCellDirtyStateChanged(EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Commits the edit of the current cell when it holds one, then raises
        ''' CurrentCellDirtyStateChanged, as .NET does. Mono's CommitEdit writes a clean cell back
        ''' too, raising CellValueChanged again: the forms that commit in their CellValueChanged or
        ''' CurrentCellDirtyStateChanged handlers then looped until the stack overflowed, so the
        ''' cell is clean before it is written.
        ''' </summary>
        Public Shadows Function CommitEdit(ByVal context As DataGridViewDataErrorContexts) As Boolean
            If Not cellDirty Then Return True
            cellDirty = False
            If Not MyBase.CommitEdit(context) Then
                cellDirty = True
                Return False
            End If
            OnCurrentCellDirtyStateChanged(EventArgs.Empty)
            Return True
        End Function

        ''' <summary>
        ''' A cell whose own ReadOnly is False is edited in a read-only column, as in .NET
        ''' (frm_LeaveGroup unlocks a ticked comp-off rule's Value): Mono's grid refused the edit by
        ''' the column's ReadOnly.
        ''' </summary>
        Public Overrides Function BeginEdit(ByVal selectAll As Boolean) As Boolean
            Dim column As DataGridViewColumn = CurrentCell?.OwningColumn
            If column Is Nothing OrElse Not column.ReadOnly OrElse CurrentCell.ReadOnly Then Return MyBase.BeginEdit(selectAll)
            column.ReadOnly = False
            Try
                Return MyBase.BeginEdit(selectAll)
            Finally
                column.ReadOnly = True
            End Try
        End Function

        ''' <summary>
        ''' Shows the current cell's value again in its edit, as .NET does. Mono's RefreshEdit gives it
        ''' to an editing control, which a tick has none of: "No editing control defined" stopped the
        ''' report callers' select-all box (HeaderCheckBoxClick) once a row had been ticked.
        ''' </summary>
        Public Shadows Function RefreshEdit() As Boolean
            Dim box As IDataGridViewEditingCell = TryCast(CurrentCell, IDataGridViewEditingCell)
            If box Is Nothing OrElse Not IsCurrentCellInEditMode Then Return MyBase.RefreshEdit()
            box.EditingCellValueChanged = False
            box.PrepareEditingCellForEdit(True)
            Return True
        End Function

        ''' <summary>
        ''' The edit of the current row goes to its bound item when the grid loses the focus, as in
        ''' .NET; Mono's kept the item in edit, and a copy of the list missed it (Employee Master's
        ''' deduction Save wrote an amount typed in the one row as 0).
        ''' </summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            MyBase.OnValidating(e)
            If Not e.Cancel Then TryCast(CurrentRow?.DataBoundItem, IEditableObject)?.EndEdit()
        End Sub

        ''' <summary>
        ''' A move to another cell ends the edit first and then takes the cell asked for, as .NET
        ''' does: Mono's grid took the cell before ending the edit, and an edit whose end resets the
        ''' list (frmShift_Master's CellEndEdit accepts the breaks' changes) left it the cell of a
        ''' row taken away (Tab out of a break's time stopped on 'Index was out of range').
        ''' A cell wholly in view is taken where it stands, as in .NET: Mono's grid counts hidden
        ''' columns and rows as shown, so a move to another row scrolled a grid that hides some, and
        ''' the click then fell beside the tick clicked (frmUserAccess hides four columns and the
        ''' forms of the sections folded: a click on Modify, View, Delete or Export of another row,
        ''' or on a row low in the list, moved the boxes under the mouse).
        ''' </summary>
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean,
                                                               ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If IsCurrentCellInEditMode AndAlso CurrentCellAddress <> New Point(columnIndex, rowIndex) Then
                If Not EndEdit() OrElse rowIndex >= RowCount OrElse columnIndex >= ColumnCount Then Return False
            End If
            Dim room As New Rectangle(0, 0, ClientSize.Width - If(VerticalScrollBar.Visible, VerticalScrollBar.Width, 0), ClientSize.Height - If(HorizontalScrollBar.Visible, HorizontalScrollBar.Height, 0))
            Dim shown As Rectangle = If(columnIndex >= 0 AndAlso rowIndex >= 0 AndAlso columnIndex < ColumnCount AndAlso rowIndex < RowCount, GetCellDisplayRectangle(columnIndex, rowIndex, False), Rectangle.Empty)
            Dim scrolled As New Point(HorizontalScrollBar.Value, VerticalScrollBar.Value)
            Dim moved As Boolean = MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            If shown.Width > 0 AndAlso shown.Height > 0 AndAlso room.Contains(shown) AndAlso scrolled <> New Point(HorizontalScrollBar.Value, VerticalScrollBar.Value) Then
                HorizontalScrollBar.Value = scrolled.X
                VerticalScrollBar.Value = scrolled.Y
                MyBase.OnResize(EventArgs.Empty) ' lays the grid out again from its scroll bars
            End If
            Return moved
        End Function

        ''' <summary>
        ''' Rows.Remove and Rows.RemoveAt of a bound grid remove the row's item from its list, and the
        ''' grid follows the list, as in .NET (frmShift_Master's break Delete); Mono's took the row
        ''' off the grid only and left the item.
        ''' </summary>
        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New BoundRowCollection(Me)
        End Function

        Private Class BoundRowCollection
            Inherits DataGridViewRowCollection

            Public Sub New(ByVal grid As DataGridView)
                MyBase.New(grid)
            End Sub

            Public Overrides Sub Remove(ByVal dataGridViewRow As DataGridViewRow)
                Dim grid As DataGridView = DataGridView
                If grid.DataSource Is Nothing OrElse grid.BindingContext Is Nothing OrElse dataGridViewRow.IsNewRow Then
                    MyBase.Remove(dataGridViewRow)
                Else
                    grid.BindingContext(grid.DataSource, grid.DataMember).RemoveAt(dataGridViewRow.Index)
                End If
            End Sub
        End Class

        Private boundList As IBindingList

        ''' <summary>
        ''' Mono's grid reads a bound column by the place of its field in the list, taken when the
        ''' column is bound, and binds again only when the data source changes; .NET binds again when
        ''' a field is moved or removed. UserControl_Attendance moves its tick column to the front
        ''' after binding, and the ticks then read and wrote another field: the grid binds again.
        ''' </summary>
        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            If boundList IsNot Nothing Then RemoveHandler boundList.ListChanged, AddressOf BoundListChanged
            boundList = TryCast(If(TypeOf DataSource Is IListSource, CType(DataSource, IListSource).GetList(), DataSource), IBindingList)
            If boundList IsNot Nothing Then AddHandler boundList.ListChanged, AddressOf BoundListChanged
            MyBase.OnDataSourceChanged(e)
        End Sub

        Private Sub BoundListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If e.ListChangedType <> ListChangedType.PropertyDescriptorChanged AndAlso e.ListChangedType <> ListChangedType.PropertyDescriptorDeleted Then Return
            Dim source As Object = DataSource
            DataSource = Nothing
            DataSource = source
        End Sub

        ''' <summary>
        ''' The cell of the column of that name, which matches without case as in .NET (the device
        ''' list's CellEnter asks for Dev_id in the column Dev_Id); Mono's Item(name, row) minds case.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal columnName As String, ByVal rowIndex As Integer) As DataGridViewCell
            Get
                Return Rows(rowIndex).Cells(columnName)
            End Get
        End Property

        ''' <summary>
        ''' Mono raises CellClick before the click toggles a check box, .NET after it: a tick that a
        ''' CellClick handler writes (frmReportGroupSetTransaction ticks the clicked row) stands, as
        ''' in .NET, where Mono's toggle then undid it.
        ''' </summary>
        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            Dim box = TryCast(If(e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0, Rows(e.RowIndex).Cells(e.ColumnIndex), Nothing), NumberCheckBoxCell)
            If box IsNot Nothing Then box.Written = False
            MyBase.OnCellClick(e)
        End Sub

        ''' <summary>
        ''' A cell given to a row's Cells(i) takes the place of the one there, as in .NET; Mono's grid
        ''' inserts it before that one, which then stands in the next column (frmUserAccess's +/-
        ''' buttons moved every cell of the row along, and the next read of one failed): the cell
        ''' pushed along is taken out. Mono adds the rows of a data source without RowsAdded, so the
        ''' rows are followed once bound too.
        ''' </summary>
        Protected Overrides Sub OnRowsAdded(ByVal e As DataGridViewRowsAddedEventArgs)
            For i As Integer = e.RowIndex To e.RowIndex + e.RowCount - 1
                FollowCells(Rows(i))
            Next
            MyBase.OnRowsAdded(e)
        End Sub

        Protected Overrides Sub OnDataBindingComplete(ByVal e As DataGridViewBindingCompleteEventArgs)
            For Each row As DataGridViewRow In Rows
                FollowCells(row)
            Next
            MyBase.OnDataBindingComplete(e)
        End Sub

        Private Sub FollowCells(ByVal row As DataGridViewRow)
            RemoveHandler row.Cells.CollectionChanged, AddressOf RowCellsChanged
            AddHandler row.Cells.CollectionChanged, AddressOf RowCellsChanged
        End Sub

        Private Sub RowCellsChanged(ByVal sender As Object, ByVal e As CollectionChangeEventArgs)
            Dim cells As DataGridViewCellCollection = CType(sender, DataGridViewCellCollection)
            If e.Action = CollectionChangeAction.Add AndAlso cells.Count > ColumnCount Then cells.RemoveAt(CType(e.Element, DataGridViewCell).ColumnIndex + 1)
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            If Not CellEditColorBegin.IsEmpty Then Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = CellEditColorBegin
            MyBase.OnCellBeginEdit(e)
        End Sub

        ' The edit ended is committed (Mono's grid commits it when the cell or the grid is left).
        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            NotifyCurrentCellDirty(False)
            If Not CellEditColorAfter.IsEmpty Then Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = CellEditColorAfter
            MyBase.OnCellEndEdit(e)
        End Sub
    End Class

    ''' <summary>
    ''' The cell CreateCheckBox makes. The forms keep 1 and 0 in their tick columns, and Mono's check
    ''' box knows only Boolean values: it drew a 1 unticked and a click ticked it again. While the box
    ''' is drawn, clicked or edited, the cell gives it a number as a Boolean, ticked when not 0.
    ''' </summary>
    Public Class NumberCheckBoxCell
        Inherits DataGridViewCheckBoxCell

        Private forBox As Boolean

        Protected Overrides Function GetValue(ByVal rowIndex As Integer) As Object
            Dim value As Object = MyBase.GetValue(rowIndex)
            If forBox AndAlso Not ThreeState AndAlso IsNumeric(value) Then Return CDbl(value) <> 0
            Return value
        End Function

        Private Sub ForTheBox(ByVal action As Action)
            Dim outer As Boolean = forBox
            forBox = True
            Try
                action()
            Finally
                forBox = outer
            End Try
        End Sub

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle,
                                      ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object,
                                      ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle,
                                      ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            ForTheBox(Sub() MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText,
                                         cellStyle, advancedBorderStyle, paintParts))
        End Sub

        ''' <summary>Set when the value is written: by a CellClick handler, if set after the grid cleared it.</summary>
        Friend Written As Boolean

        ''' <summary>
        ''' A value written while the cell is edited shows in the edit, as in .NET; Mono's edit kept
        ''' its old tick and wrote it back when the edit ended. The tick that the cell holds already is
        ''' not written again (Mono's grid writes the edit back when the cell is left, after the forms
        ''' committed it on the click), so CellValueChanged comes once for a click, as in .NET.
        ''' </summary>
        Protected Overrides Function SetValue(ByVal rowIndex As Integer, ByVal value As Object) As Boolean
            Written = True
            If IsInEditMode AndAlso Not ThreeState AndAlso IsNumeric(value) Then EditingCellFormattedValue = CDbl(value) <> 0
            Dim held As Object = MyBase.GetValue(rowIndex)
            If TypeOf value Is Boolean AndAlso IsNumeric(held) AndAlso CBool(value) = (CDbl(held) <> 0) Then Return True
            Return MyBase.SetValue(rowIndex, value)
        End Function

        ''' <summary>A click or the space key toggles the box and marks the cell dirty, as in .NET.</summary>
        Protected Overrides Sub OnContentClick(ByVal e As DataGridViewCellEventArgs)
            If Written Then Return
            ForTheBox(Sub() MyBase.OnContentClick(e))
            If IsInEditMode Then DataGridView.NotifyCurrentCellDirty(True)
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs, ByVal rowIndex As Integer)
            ForTheBox(Sub() MyBase.OnKeyUp(e, rowIndex))
        End Sub

        Public Overrides Sub PrepareEditingCellForEdit(ByVal selectAll As Boolean)
            ForTheBox(Sub() MyBase.PrepareEditingCellForEdit(selectAll))
        End Sub
    End Class

    ''' <summary>
    ''' A cell of a combo column filled from a table: it shows the DisplayMember of its value and
    ''' stores the ValueMember of the text chosen, which Mono's combo cell does not do.
    ''' </summary>
    Public Class LookupComboBoxCell
        Inherits DataGridViewComboBoxCell

        Private Function Lookup(ByVal key As Object, ByVal fromMember As String, ByVal toMember As String) As Object
            Dim table As DataTable = TryCast(DataSource, DataTable)
            If table Is Nothing OrElse key Is Nothing OrElse IsDBNull(key) OrElse String.IsNullOrEmpty(fromMember) OrElse String.IsNullOrEmpty(toMember) Then Return Nothing
            For Each row As DataRow In table.Rows
                If row(fromMember).ToString() = key.ToString() Then Return row(toMember)
            Next
            Return Nothing
        End Function

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle,
                                                       ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter,
                                                       ByVal context As DataGridViewDataErrorContexts) As Object
            Dim shown As Object = Lookup(value, ValueMember, DisplayMember)
            If shown IsNot Nothing Then Return shown.ToString()
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle,
                                                      ByVal formattedValueTypeConverter As TypeConverter,
                                                      ByVal valueTypeConverter As TypeConverter) As Object
            Dim value As Object = Lookup(formattedValue, DisplayMember, ValueMember)
            If value IsNot Nothing Then Return value
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function
    End Class

    ''' <summary>The column CreateDatePicker makes: its cells are edited with a date picker.</summary>
    Public Class CalendarColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New CalendarCell())
        End Sub
    End Class

    ''' <summary>A cell showing its value as text and edited with a CalendarEditingControl.</summary>
    Public Class CalendarCell
        Inherits DataGridViewCell

        ' Not a DataGridViewTextBoxCell: Mono's puts its own text box in place of the picker.
        Public Overrides ReadOnly Property FormattedValueType As Type
            Get
                Return GetType(String)
            End Get
        End Property

        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle,
                                                       ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter,
                                                       ByVal context As DataGridViewDataErrorContexts) As Object
            If TypeOf value Is Date Then Return CDate(value).ToString(cellStyle.Format, CultureInfo.InvariantCulture)
            Return If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
        End Function

        ' Mono's plain cell paints no text: the cell writes its formatted value itself.
        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle,
                                      ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object,
                                      ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle,
                                      ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle,
                         advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
            If (paintParts And DataGridViewPaintParts.ContentForeground) = 0 OrElse IsInEditMode Then Return
            Dim selected As Boolean = (cellState And DataGridViewElementStates.Selected) <> 0
            TextRenderer.DrawText(graphics, CStr(formattedValue), cellStyle.Font, cellBounds,
                                  If(selected, cellStyle.SelectionForeColor, cellStyle.ForeColor),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
        End Sub

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(CalendarEditingControl)
            End Get
        End Property

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object,
                                                      ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim picker As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
            Dim format As String = dataGridViewCellStyle.Format
            picker.Format = DateTimePickerFormat.Custom
            picker.CustomFormat = format
            ' A time-only format is picked with the up-down buttons.
            picker.ShowUpDown = format IsNot Nothing AndAlso format.IndexOfAny("dMy".ToCharArray()) < 0
            Dim value As Object = GetValue(rowIndex)
            picker.Value = If(TypeOf value Is Date, CDate(value), If(IsDate(value), CDate(value), Date.Now))
        End Sub

        ' Mono's grid leaves the picker of an ended edit showing.
        Public Overrides Sub DetachEditingControl()
            Dim picker As Control = DataGridView?.EditingControl
            MyBase.DetachEditingControl()
            If picker IsNot Nothing Then picker.Visible = False
        End Sub

        ''' <summary>The picker's text is read back in the column's format: a date, or the text in a text column.</summary>
        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle,
                                                      ByVal formattedValueTypeConverter As TypeConverter,
                                                      ByVal valueTypeConverter As TypeConverter) As Object
            Dim d As Date
            If Not String.IsNullOrEmpty(cellStyle.Format) AndAlso Date.TryParseExact(CStr(formattedValue), cellStyle.Format,
                                                       CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                If ValueType Is GetType(String) Then Return formattedValue
                ' A time alone (frmShift_Master's breaks, times of 1 Jan 1900) keeps the date of the
                ' value being edited.
                Dim picker As CalendarEditingControl = TryCast(DataGridView?.EditingControl, CalendarEditingControl)
                If picker IsNot Nothing AndAlso cellStyle.Format.IndexOfAny("dMy".ToCharArray()) < 0 Then Return picker.Value.Date.Add(d.TimeOfDay)
                Return d
            End If
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function
    End Class

    Public Class CalendarEditingControl
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return Value.ToString(CustomFormat, CultureInfo.InvariantCulture)
            End Get
            Set(ByVal value As Object)
                Dim d As Date
                ' Mono's grid gives the picker its cell's text again after InitializeEditingControl:
                ' the text it shows already changes nothing (read again, a time alone lost its date).
                If CStr(value) <> CStr(EditingControlFormattedValue) AndAlso
                   Date.TryParseExact(CStr(value), CustomFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Me.Value = d
            End Set
        End Property

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object _
            Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditingControlFormattedValue
        End Function

        Public Sub ApplyCellStyleToEditingControl(ByVal style As DataGridViewCellStyle) _
            Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = style.Font
            CalendarForeColor = style.ForeColor
            CalendarMonthBackground = style.BackColor
        End Sub

        ''' <summary>The picker keeps the keys that move within it.</summary>
        Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean _
            Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case key And Keys.KeyCode
                Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return MyBase.Cursor
            End Get
        End Property

        ''' <summary>A new value marks the cell changed, so the grid writes it back.</summary>
        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            EditingControlValueChanged = True
            EditingControlDataGridView?.NotifyCurrentCellDirty(True)
            MyBase.OnValueChanged(e)
        End Sub
    End Class
End Namespace
