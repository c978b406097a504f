' The punch-download job on a stand-in ZKTeco terminal (stubs/zkemkeeper over stubs/DeviceFile):
' frmPunchDownload lists the device, mZKteco connects and reads the log into the form's tables, and
' its Access save path stages them and moves them into Tran_DeviceAttRec of a new database.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

Public Class DevicesTests
    <Fact>
    Public Sub PunchDownloadFromZKTecoSavesThePunchesOfEnrolledEmployees()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "tn_devices_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim deviceFile As String = Path.Combine(dir, "devices.txt")
        File.WriteAllLines(deviceFile, {
            "device|1|127.0.0.1|4370|ZK0001|",
            "user|101|Asha||0|1|",
            "user|102|Ravi||0|1|",
            "punch|101|2024-03-04 09:02:00|1|0|1",
            "punch|102|2024-03-04 09:10:00|3|0|1",
            "punch|101|2024-03-04 18:05:00|1|1|1"})
        Environment.SetEnvironmentVariable("TALLENEX_DEVICE_FILE", deviceFile)

        ' A new database as frmDdConfig makes it, two employees holding cards 101 and 102, and the terminal.
        G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "att.mdb") & ";Jet OLEDB:Engine Type=5;"
        Call New ADOX.Catalog().Create(G_ConString)
        CreatetableAccess()
        Using c As New OleDbConnection(G_ConString)
            c.Open()
            For Each sql As String In {
                "insert into branch_master (id,name) values (91,'Pune')",
                "insert into emp_common_master (id,name,tag_type) values (91,'Stores','department')",
                "insert into emp_common_master (id,name,tag_type) values (92,'Clerk','designation')",
                "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,att_start_date) values (91,'Staff',#2024-01-01#,1,1,1,'rule',#2024-01-01#)",
                "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id) values (1,'E1','Asha','K',1,91,91,92,91,'101',1)",
                "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id) values (2,'E2','Ravi','M',1,91,91,92,91,'102',1)",
                "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (2,'2','Gate','91','IN/OUT','NETWORK','Finger','127.0.0.1',4370,0,0,0,'ONLINE','K40','ZKTeco',2,0)"}
                Call New OleDbCommand(sql, c).ExecuteNonQuery()
            Next
        End Using

        ' The form lists the device at load (Fill_DeviceInfo); btnDownload_Click reads the employees,
        ' builds the punch tables and downloads the ticked devices (DownloadAll_DeviceRecord).
        ' The theme colours that the main window sets at its load (TimeMain1_Load).
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
        gGridRowColor = Color.White : gGridRowAltColor = Color.FromArgb(255, 255, 128)
        Dim form As New frmPunchDownload("ACCESS")
        form.Show()
        CType(form.Controls.Find("dtpFrom", True)(0), DateTimePicker).Value = #3/1/2024#
        CType(form.Controls.Find("dtpTo", True)(0), DateTimePicker).Value = #3/31/2024#
        Dim devices As DataTable = GetType(frmPunchDownload).GetField("Dt_Device", Hidden).GetValue(form)
        devices.Select("Dev_Name='Gate'")(0)("chk") = 1
        Using d As New BCLDevice(G_ConString, 0, "ACCESS")
            GetType(frmPunchDownload).GetField("Ds_Emp", Hidden).SetValue(form, d.GetDeviceEmployee("ACCESS"))
        End Using
        GetType(frmPunchDownload).GetMethod("Grid_Dataset", Hidden).Invoke(form, Nothing)
        GetType(frmPunchDownload).GetField("intLogCount", Hidden).SetValue(form, 0)
        GetType(frmPunchDownload).GetMethod("DownloadAll_DeviceRecord", Hidden).Invoke(form, {devices.DefaultView.ToTable().Copy()})
        Assert.Equal(3, GetType(frmPunchDownload).GetField("intLogCount", Hidden).GetValue(form))
        Dim grid As DataSet = GetType(frmPunchDownload).GetField("Ds_GridRec", Hidden).GetValue(form)
        form.Close()

        ' The Access save of btnDownload_Click: a staging copy of Tran_DeviceAttRec, then InsertAttendance.
        Dim staging As String = Create_RandomTableName()
        Drop_Table(staging, "ACCESS")
        Using d As New BCLDevice(G_ConString, 0, "ACCESS")
            d.DeleteBackup("select * into " & staging & " from Tran_DeviceAttRec where 1=2", "ACCESS")
            Assert.Equal(3, d.BulkRecordInsert(grid.Tables("Tbl_Punch"), staging, "ACCESS"))
            Assert.True(d.InsertDeviceBackUP("InsertAttendance", "ACCESS", staging))
        End Using

        Dim rows As New DataTable
        Using a As New OleDbDataAdapter("select Emp_id, Card_Number, Att_PunchRecDate, Dev_Id, Dev_Verify, comp_id, shift_id from Tran_DeviceAttRec order by Att_PunchRecDate", G_ConString)
            a.Fill(rows)
        End Using
        Assert.Equal(3, rows.Rows.Count)
        Dim seen = rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r("Emp_id"), r("Card_Number"), CDate(r("Att_PunchRecDate")).ToString("yyyy-MM-dd HH:mm"), r("Dev_Id"), r("Dev_Verify"))).ToArray()
        Assert.Equal({"1|101|2024-03-04 09:02|2|Fp", "2|102|2024-03-04 09:10|2|Card", "1|101|2024-03-04 18:05|2|Fp"}, seen)
    End Sub

    ' The SB8 auto-download of a punch (DalModuleFunction.sp_autodownloader_sb8) gives back the
    ' employee's photo as Save_Image stored it, byte for byte in the text of its Emp_Image.
    <Fact>
    Public Sub AutoDownloadSb8_PunchOfAnEmployeeWithAPhoto_GivesThePhotoBytesAsStored()
        Dim cs As String = NewSession()
        Execute(cs, "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,join_date,left_date) values (1,'E1','Asha','K',1,1,1,2,1,'101',1,#2020-01-01#,#1900-01-01#)")
        Dim photo As Byte() = {&HFF, &HD8, &HFF, &HE0, 0, &H10, &H4A, &H46, &H49, &H46, &H80, &H9F}
        Dim photoFile As String = Path.GetTempFileName()
        File.WriteAllBytes(photoFile, photo)
        Save_Image(photoFile, 1, "Employee_Photo", "", "ACCESS")
        Dim autoDownload As Reflection.MethodInfo = GetType(DALWorkforce.DALDevice).Assembly.GetType("DALWorkforce.DalModuleFunction").GetMethod("sp_autodownloader_sb8")
        Dim result As DataSet = autoDownload.Invoke(Nothing, {cs, "101", #3/4/2024 9:02:00 AM#, "ACCESS"})
        Assert.Equal(photo, System.Text.Encoding.GetEncoding(28591).GetBytes(CStr(result.Tables("Result").Rows(0)("Emp_Image"))))
    End Sub

    ' The device list's Delete (UserControlMain DEVICE on a new Access database): one of two
    ' devices is deleted after the confirmation; the last device left is refused.
    <Fact>
    Public Sub TheDeviceListDeletesADeviceButNotTheLastOne()
        Dim cs As String = NewSession()
        ' A new database holds the device Attendance; a second one is added.
        Execute(cs, "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (2,'2','Gate','1','IN/OUT','NETWORK','Finger','127.0.0.1',4370,0,0,0,'ONLINE','K40','ZKTeco',2,0)")
        Using form As New Form(), list As New UserControlMain("DEVICE", "Device Configuration", "menuDevice")
            form.Controls.Add(list)
            form.Show()
            Dim grid As DataGridView = Find(Of DataGridView)(list, "DgvMain")
            Dim shown As New List(Of String)
            Dim deleteFirstRow As Action =
                Sub() Watching(Sub(open) If open.GetType().Name = "MessageBoxForm" AndAlso open.DialogResult = DialogResult.None Then shown.Add(AnswerMessage(open)),
                               Sub()
                                   grid.CurrentCell = grid("Dev_Code", 0)
                                   Find(Of Button)(list, "btn_Delete").PerformClick()
                               End Sub)
            deleteFirstRow()
            Assert.Equal(1, CInt(Query(cs, "select count(*) from Device_info").Rows(0)(0)))
            shown.Clear()
            deleteFirstRow()
            Assert.Equal({"Device can't be deleted !"}, shown)
            Assert.Equal(1, CInt(Query(cs, "select count(*) from Device_info").Rows(0)(0)))
        End Using
    End Sub

    ' The devices by name (DALDevice.GetDevice_OrderByName) on a new Access database: each device
    ' with its branch's name, and an empty server_ip where none is stored.
    <Fact>
    Public Sub DevicesByName_Access_ListsTheDevicesWithTheirBranch()
        Dim cs As String = NewSession()
        Execute(cs, "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (2,'2','Gate','1','IN/OUT','NETWORK','Finger','127.0.0.1',4370,0,0,0,'ONLINE','K40','ZKTeco',2,0)")
        Using d As New DALWorkforce.DALDevice(cs, "ACCESS")
            Dim devices As DataTable = d.GetDevice_OrderByName("ACCESS").Tables("Device")
            Assert.Equal({"Attendance|Delhi|", "Gate|Delhi|"}, devices.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r("Dev_Name"), r("Dev_Location"), r("server_ip"))).ToArray())
        End Using
    End Sub

End Class
