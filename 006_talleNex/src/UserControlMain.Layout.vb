''' <summary>
''' Builds the controls that UserControlMain.Designer.vb declares; that file holds their
''' declarations only. From the top: the header (title and action buttons), the search row (with the
''' record count), the filter row (company, location, department, group, leave group, status) or, for devices, the
''' connection legend, then the list and the export progress bar, shown while exporting.
''' Main_Load moves and hides these per form tag.
''' </summary>
Partial Class UserControlMain
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim fntLabel As New Font("Tahoma", 9.0!)
        Dim NewLabel = Function(strName As String, strText As String, intX As Integer) New Label With {.Name = strName, .Text = strText, .AutoSize = True, .Location = New Point(intX, 5), .Font = fntLabel}
        Dim NewButton = Function(strName As String, strText As String) New Button With {.Name = strName, .Text = strText, .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat, .Font = fntLabel}
        Dim NewCombo = Function(strName As String, intX As Integer, intWidth As Integer) New talleNex.CustomComboBox With {.Name = strName, .Location = New Point(intX, 3), .Size = New Size(intWidth, 21)}

        NewAltNToolStripMenuItem = New ToolStripMenuItem With {.Name = "NewAltNToolStripMenuItem", .Text = "New (Alt+N)"}
        ModifyAltMToolStripMenuItem = New ToolStripMenuItem With {.Name = "ModifyAltMToolStripMenuItem", .Text = "Modify (Alt+M)"}
        DeleteAltDToolStripMenuItem = New ToolStripMenuItem With {.Name = "DeleteAltDToolStripMenuItem", .Text = "Delete (Alt+D)"}
        ViewAltVToolStripMenuItem = New ToolStripMenuItem With {.Name = "ViewAltVToolStripMenuItem", .Text = "View (Alt+V)"}
        ExportToolStripMenuItem = New ToolStripMenuItem With {.Name = "ExportToolStripMenuItem", .Text = "Export"}
        RefreshToolStripMenuItem = New ToolStripMenuItem With {.Name = "RefreshToolStripMenuItem", .Text = "Refresh"}
        CMS_Master = New ContextMenuStrip(components) With {.Name = "CMS_Master"}
        CMS_Master.Items.AddRange(New ToolStripItem() {NewAltNToolStripMenuItem, ModifyAltMToolStripMenuItem, DeleteAltDToolStripMenuItem, ViewAltVToolStripMenuItem, ExportToolStripMenuItem, RefreshToolStripMenuItem})
        BackgroundWorker_Attendance = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True}

        pnl_Header = New Panel With {.Name = "pnl_Header", .Dock = DockStyle.Top, .Height = 30}
        lblFrmHeader = New Label With {.Name = "lblFrmHeader", .AutoSize = True, .Location = New Point(5, 6), .Font = New Font("Tahoma", 11.25!, FontStyle.Bold)}
        btn_Close = NewButton("btn_Close", "Close")
        btn_Status = NewButton("btn_Status", "Status")
        btn_Export = NewButton("btn_Export", "Export")
        btn_View = NewButton("btn_View", "View")
        btn_Delete = NewButton("btn_Delete", "Delete")
        btn_Modify = NewButton("btn_Modify", "Modify")
        btn_New = NewButton("btn_New", "New")
        pnl_Header.Controls.AddRange(New Control() {lblFrmHeader, btn_New, btn_Modify, btn_Delete, btn_View, btn_Export, btn_Status, btn_Close})

        pnlSearch = New Panel With {.Name = "pnlSearch", .Dock = DockStyle.Top, .Height = 25}
        lbl_Search = NewLabel("lbl_Search", "Search", 5)
        txt_Search = New CustomTextBox.CustomTextBox(components) With {.Name = "txt_Search", .Location = New Point(60, 1), .Size = New Size(200, 21)}
        btn_Clear = New Button With {.Name = "btn_Clear", .Text = "Clear", .Location = New Point(265, 0), .Size = New Size(60, 23), .FlatStyle = FlatStyle.Flat}
        btn_LeaveProcess = New Button With {.Name = "btn_LeaveProcess", .Text = "Leave Process", .Location = New Point(350, 0), .Size = New Size(100, 23), .FlatStyle = FlatStyle.Flat, .Visible = False}
        Lbl_Show = NewLabel("Lbl_Show", "Show", 470) : Lbl_Show.Visible = False
        ddl_Show = NewCombo("ddl_Show", 520, 120) : ddl_Show.Visible = False
        chk_AllDev = New CheckBox With {.Name = "chk_AllDev", .Text = "All Devices", .AutoSize = True, .Location = New Point(660, 3), .Visible = False}
        ' The record count stands in the search row: the export bar below is shown only while exporting.
        Label1 = NewLabel("Label1", "Total Record(s) :", 770)
        lbl_TotalRecord = NewLabel("lbl_TotalRecord", "0", 875)
        pnlSearch.Controls.AddRange(New Control() {lbl_Search, txt_Search, btn_Clear, btn_LeaveProcess, Lbl_Show, ddl_Show, chk_AllDev, Label1, lbl_TotalRecord})

        pnlFilter = New Panel With {.Name = "pnlFilter", .Dock = DockStyle.Top, .Height = 27}
        lbl_Company = NewLabel("lbl_Company", "Company", 3)
        ddl_Company = NewCombo("ddl_Company", 66, 120)
        lbl_Location = NewLabel("lbl_Location", "Location", 191)
        ddl_Location = NewCombo("ddl_Location", 250, 120)
        lbl_Department = NewLabel("lbl_Department", "Department", 375)
        ddl_Department = NewCombo("ddl_Department", 450, 120)
        lbl_Group = NewLabel("lbl_Group", "Group", 575)
        ddl_EmpGroup = NewCombo("ddl_EmpGroup", 617, 120)
        lbl_LeaveGroup = NewLabel("lbl_LeaveGroup", "Leave Grp", 655) : lbl_LeaveGroup.Visible = False
        ddl_LeaveGroup = NewCombo("ddl_LeaveGroup", 720, 210) : ddl_LeaveGroup.Visible = False
        lbl_EmpStatus = NewLabel("lbl_EmpStatus", "Status", 742) : lbl_EmpStatus.Visible = False
        ddl_EmpStatus = NewCombo("ddl_EmpStatus", 790, 100) : ddl_EmpStatus.Visible = False
        pnlFilter.Controls.AddRange(New Control() {lbl_Company, ddl_Company, lbl_Location, ddl_Location, lbl_Department, ddl_Department, lbl_Group, ddl_EmpGroup, lbl_LeaveGroup, ddl_LeaveGroup, lbl_EmpStatus, ddl_EmpStatus})

        pnlDev = New Panel With {.Name = "pnlDev", .Dock = DockStyle.Top, .Height = 27, .Visible = False}
        LblConIcon = New Label With {.Name = "LblConIcon", .BackColor = Color.Green, .Location = New Point(5, 6), .Size = New Size(14, 14)}
        Label5 = NewLabel("Label5", "Connected", 22)
        LblDisConIcon = New Label With {.Name = "LblDisConIcon", .BackColor = Color.Red, .Location = New Point(110, 6), .Size = New Size(14, 14)}
        Label6 = NewLabel("Label6", "Disconnected", 127)
        LblOflineIcon = New Label With {.Name = "LblOflineIcon", .BackColor = Color.Gray, .Location = New Point(230, 6), .Size = New Size(14, 14)}
        Label7 = NewLabel("Label7", "Offline", 247)
        pnlDev.Controls.AddRange(New Control() {LblConIcon, Label5, LblDisConIcon, Label6, LblOflineIcon, Label7})

        pnl_Export = New Panel With {.Name = "pnl_Export", .Dock = DockStyle.Bottom, .Height = 24, .Visible = False}
        lbl_proPer = NewLabel("lbl_proPer", "", 3)
        pro_Export = New ProgressBar With {.Name = "pro_Export", .Location = New Point(50, 3), .Size = New Size(200, 18), .Visible = False}
        pnl_Export.Controls.AddRange(New Control() {lbl_proPer, pro_Export})

        DgvMain = New CustomGridView.CustomGridView.CustomGridView(components) With {.Name = "DgvMain", .Dock = DockStyle.Fill, .ContextMenuStrip = CMS_Master, .AllowUserToAddRows = False}

        Name = "UserControlMain"
        Size = New Size(950, 500)
        ' Fill first, then the docked bars from the innermost out.
        Controls.AddRange(New Control() {DgvMain, pnlDev, pnlFilter, pnlSearch, pnl_Header, pnl_Export})
    End Sub
End Class
