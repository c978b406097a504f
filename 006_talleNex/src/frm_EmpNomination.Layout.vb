''' <summary>
''' Builds the controls that frm_EmpNomination declares; its Designer file holds their declarations
''' only. A borderless window: header (title, Save, Exit), the employee, the list of nominees
''' with New, Modify and Delete, the nominee's details, the guardian's details and the PF, ESIC
''' and pension shares.
''' </summary>
Partial Public Class frm_EmpNomination
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim fnt As New Font("Tahoma", 9.0!)
        Dim NewText = Function(strName As String) New CustomTextBox.CustomTextBox(components) With {.Name = strName, .Width = 200}
        Dim NewCombo = Function(strName As String) New CustomComboBox With {.Name = strName, .Width = 200}
        Dim NewDate = Function(strName As String) New DateTimePicker With {.Name = strName, .Width = 120, .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy"}
        ' Lays label and field pairs out in two columns of pairs inside a group box.
        Dim Fill = Sub(grp As GroupBox, arrPairs() As Object)
                       Dim tlp As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4, .AutoSize = True}
                       For i As Integer = 0 To arrPairs.Length - 1 Step 3
                           Dim lbl As Label = arrPairs(i)
                           lbl.Text = arrPairs(i + 1) : lbl.AutoSize = True : lbl.Anchor = AnchorStyles.Left : lbl.Font = fnt
                           tlp.Controls.Add(lbl)
                           tlp.Controls.Add(CType(arrPairs(i + 2), Control))
                       Next
                       grp.Controls.Add(tlp)
                   End Sub

        ep = New ErrorProvider(components) With {.ContainerControl = Me}
        pnl_Header = New Panel With {.Name = "pnl_Header", .Dock = DockStyle.Top, .Height = 30}
        lbl_Header = New Label With {.Name = "lbl_Header", .Text = "Nomination Configuration", .AutoSize = True, .Location = New Point(5, 6), .Font = New Font("Tahoma", 11.25!, FontStyle.Bold)}
        btn_Exit = New Button With {.Name = "btn_Exit", .Text = "Exit", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
        btn_Save = New Button With {.Name = "btn_Save", .Text = "Save", .Dock = DockStyle.Right, .Width = 70, .FlatStyle = FlatStyle.Flat}
        pnl_Header.Controls.AddRange(New Control() {lbl_Header, btn_Save, btn_Exit})

        Dim pnlEmp As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30}
        Label20 = New Label With {.Name = "Label20", .Text = "Employee :", .AutoSize = True, .Font = fnt}
        lbl_EmpName = New Label With {.Name = "lbl_EmpName", .AutoSize = True, .Font = New Font("Tahoma", 9.0!, FontStyle.Bold)}
        btn_New = New Button With {.Name = "btn_New", .Text = "New", .FlatStyle = FlatStyle.Flat}
        btn_Modify = New Button With {.Name = "btn_Modify", .Text = "Modify", .FlatStyle = FlatStyle.Flat}
        btn_Delete = New Button With {.Name = "btn_Delete", .Text = "Delete", .FlatStyle = FlatStyle.Flat}
        pnlEmp.Controls.AddRange(New Control() {Label20, lbl_EmpName, btn_New, btn_Modify, btn_Delete})

        Label21 = New Label With {.Name = "Label21", .Text = "Nominees", .Dock = DockStyle.Top, .Height = 18, .Font = fnt}
        dgv_Nominee = New CustomGridView.CustomGridView.CustomGridView(components) With {.Name = "dgv_Nominee", .Dock = DockStyle.Top, .Height = 140, .AllowUserToAddRows = False}

        grp_NomineeDetails = New GroupBox With {.Name = "grp_NomineeDetails", .Text = "Nominee Details", .Dock = DockStyle.Top, .AutoSize = True}
        txt_Name_N = NewText("txt_Name_N") : ddl_Relationship_N = NewCombo("ddl_Relationship_N") : ddl_Gender_N = NewCombo("ddl_Gender_N")
        dtp_DOB_N = NewDate("dtp_DOB_N") : txt_Address_N = NewText("txt_Address_N") : ddl_Country_N = NewCombo("ddl_Country_N")
        ddl_State_N = NewCombo("ddl_State_N") : ddl_City_N = NewCombo("ddl_City_N") : txt_Pincode_N = NewText("txt_Pincode_N")
        txt_Phone_N = NewText("txt_Phone_N") : txt_Email_N = NewText("txt_Email_N") : txt_Remarks = NewText("txt_Remarks")
        dtp_ApplicableDate = NewDate("dtp_ApplicableDate") : ddl_NomineeStatus = NewCombo("ddl_NomineeStatus")
        chk_IsNominee = New CheckBox With {.Name = "chk_IsNominee", .Text = "Nominee", .AutoSize = True}
        chk_IsActive = New CheckBox With {.Name = "chk_IsActive", .Text = "Active", .AutoSize = True}
        Label11 = New Label : Label12 = New Label : Label4 = New Label : Label3 = New Label : Label8 = New Label
        Label33 = New Label : Label32 = New Label : Label34 = New Label : Label31 = New Label : Label35 = New Label
        Label2 = New Label : Label5 = New Label : Label1 = New Label : Label9 = New Label
        Fill(grp_NomineeDetails, New Object() {Label11, "Name", txt_Name_N, Label12, "Relationship", ddl_Relationship_N,
                                               Label4, "Gender", ddl_Gender_N, Label3, "Date of Birth", dtp_DOB_N,
                                               Label8, "Address", txt_Address_N, Label33, "Country", ddl_Country_N,
                                               Label32, "State", ddl_State_N, Label34, "City", ddl_City_N,
                                               Label31, "Pincode", txt_Pincode_N, Label35, "Phone", txt_Phone_N,
                                               Label2, "Email", txt_Email_N, Label5, "Remarks", txt_Remarks,
                                               Label1, "Applicable Date", dtp_ApplicableDate, Label9, "Status", ddl_NomineeStatus,
                                               New Label, "", chk_IsNominee, New Label, "", chk_IsActive})

        grp_GuardianDetails = New GroupBox With {.Name = "grp_GuardianDetails", .Text = "Guardian Details", .Dock = DockStyle.Top, .AutoSize = True}
        txt_Name_G = NewText("txt_Name_G") : ddl_Gender_G = NewCombo("ddl_Gender_G") : txt_Address_G = NewText("txt_Address_G")
        ddl_Country_G = NewCombo("ddl_Country_G") : ddl_State_G = NewCombo("ddl_State_G") : ddl_City_G = NewCombo("ddl_City_G")
        txt_Pincode_G = NewText("txt_Pincode_G") : txt_Phone_G = NewText("txt_Phone_G") : txt_Email_G = NewText("txt_Email_G")
        Label13 = New Label : Label16 = New Label : Label14 = New Label : Label6 = New Label : Label15 = New Label
        Label17 = New Label : Label19 = New Label : Label22 = New Label : Label23 = New Label
        Fill(grp_GuardianDetails, New Object() {Label13, "Name", txt_Name_G, Label16, "Gender", ddl_Gender_G,
                                                Label14, "Address", txt_Address_G, Label6, "Country", ddl_Country_G,
                                                Label15, "State", ddl_State_G, Label17, "City", ddl_City_G,
                                                Label19, "Pincode", txt_Pincode_G, Label22, "Phone", txt_Phone_G,
                                                Label23, "Email", txt_Email_G})

        grp_Share = New GroupBox With {.Name = "grp_Share", .Text = "Share (%)", .Dock = DockStyle.Top, .AutoSize = True}
        chk_IsPf = New CheckBox With {.Name = "chk_IsPf", .Text = "PF", .AutoSize = True}
        chk_IsEsic = New CheckBox With {.Name = "chk_IsEsic", .Text = "ESIC", .AutoSize = True}
        chk_IsPension = New CheckBox With {.Name = "chk_IsPension", .Text = "Pension", .AutoSize = True}
        txt_SharePer_Pf = NewText("txt_SharePer_Pf") : txt_SharePer_Esic = NewText("txt_SharePer_Esic") : txt_SharePer_Pension = NewText("txt_SharePer_Pension")
        Label7 = New Label With {.Name = "Label7", .Text = "Share of the nominee in each fund", .AutoSize = True, .Font = fnt}
        Dim flpShare As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True}
        flpShare.Controls.AddRange(New Control() {Label7, chk_IsPf, txt_SharePer_Pf, chk_IsEsic, txt_SharePer_Esic, chk_IsPension, txt_SharePer_Pension})
        grp_Share.Controls.Add(flpShare)

        Dim pnlBody As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        pnlBody.Controls.AddRange(New Control() {grp_Share, grp_GuardianDetails, grp_NomineeDetails, dgv_Nominee, Label21, pnlEmp})

        Name = "frm_EmpNomination"
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(900, 640)
        Font = fnt
        Controls.Add(pnlBody)
        Controls.Add(pnl_Header)
    End Sub
End Class
