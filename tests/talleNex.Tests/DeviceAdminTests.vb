' The device screens and the punch screens on stand-in terminals (stubs/DeviceFile) and a new
' Access database: the SBXPC enrolment backup and restore (ModDev), Device Admin's device info and
' company name (frmDevAdmin), the ZKTeco restore (mZKteco), and the punches that Employee Wise
' (frmPunch_Correction) and Date Wise (frmAddManual_Punch) save.
Imports System.Drawing
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports BCLWorkforce
Imports talleNex

Public Class DeviceAdminTests
    ''' <summary>
    ''' A device file of these lines, and a new database with employee 1 (Asha K, card 101) and two
    ''' terminals: device 2 a ZKTeco at 127.0.0.1:4370, device 3 an SBXPC at 127.0.0.1:5005.
    ''' </summary>
    Private Shared Function Setup(ByVal ParamArray deviceLines() As String) As String
        Dim cs As String = NewDatabase()
        Dim deviceFile As String = Path.Combine(Path.GetTempPath(), "tn_devadmin_" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllLines(deviceFile, deviceLines)
        Environment.SetEnvironmentVariable("TALLENEX_DEVICE_FILE", deviceFile)
        intGlobalUserID = 1
        gBodyColor = Color.FromName("Control") : gHeadColor = Color.Green : gGridColor = Color.FromArgb(240, 240, 128)
        gGridRowColor = Color.White : gGridRowAltColor = Color.FromArgb(255, 255, 128)
        Execute(cs,
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,category_id,card_no,shift_id,join_date,left_date) values (1,'E1','Asha','K',1,1,1,2,1,'101',1,#2020-01-01#,#1900-01-01#)",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (2,'2','Gate','1','IN/OUT','NETWORK','Finger','127.0.0.1',4370,0,0,0,'ONLINE','K40','ZKTeco',2,0)",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (3,'3','Store','1','IN/OUT','NETWORK','Finger','127.0.0.1',5005,0,0,0,'ONLINE','SBXPC','SmackBio',1,0)")
        Return deviceFile
    End Function

    ''' <summary>
    ''' Runs the action while a timer notes each message box and answers it (Yes to a question);
    ''' an error that a window's message loop meets (the program's error window) is noted too.
    ''' </summary>
    Private Shared Function Answering(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) seen.Add(e.Exception.Message)
        AddHandler Application.ThreadException, onError
        Try
            ProgramForms.Answering("MessageBoxForm", Sub(box) seen.Add(AnswerMessage(box)), action)
        Finally
            RemoveHandler Application.ThreadException, onError
        End Try
        Return seen
    End Function

    ''' <summary>The device file's template line of this terminal's user, or Nothing.</summary>
    Private Shared Function TemplateOf(ByVal deviceFile As String, ByVal deviceLine As Integer, ByVal enroll As String) As String
        Return File.ReadAllLines(deviceFile).Skip(deviceLine).TakeWhile(Function(l, i) i = 0 OrElse Not l.StartsWith("device|")).FirstOrDefault(Function(l) l.StartsWith("template|" & enroll & "|"))
    End Function

    ' ModDev.Backup_SmackBio reads each finger template into a pinned buffer and Restore_SmackBio
    ' sends it back from one: the address goes whole to the SBXPC wrapper (a 64-bit process).
    <Fact>
    Public Sub SbxpcFingerprintBackupAndRestoreCarryTheTemplate()
        Dim template(353) As Integer
        For i As Integer = 0 To 353
            template(i) = (i - 100) * 70001
        Next
        Dim bytes(template.Length * 4 - 1) As Byte
        Buffer.BlockCopy(template, 0, bytes, 0, bytes.Length)
        Dim deviceFile As String = Setup(
            "device|3|127.0.0.1|5005|SB0003|",
            "user|101|Asha||0|1|",
            "template|101|0|0|" & Convert.ToBase64String(bytes),
            "device|4|127.0.0.1|5006|SB0004|")

        Dim screen As New frmBackUpFingre("ACCESS")
        GetType(frmBackUpFingre).GetMethod("CreateTable", Hidden).Invoke(screen, Nothing)
        Dim backup As DataTable = GetType(frmBackUpFingre).GetField("dbEnrollTble", Hidden).GetValue(screen)
        Assert.True(Connect_SecurEye("3", "127.0.0.1", "NETWORK", 5005, 0, 0, 0, 0))
        backup = Backup_SmackBio(backup, "3", "ACCESS")
        Assert.Equal({"3|101|Asha K|0"}, backup.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r("Device_Id"), r("Enroll_No"), r("EnrollName"), r("Finger_No"))).ToArray())
        Dim data As Byte() = backup.Rows(0)("FP_Data_Binary")
        ' Five bytes an integer: a sign byte (1 for zero or more), then the absolute value big-endian.
        Assert.Equal({0, 0, 106, 208, 36}, data.Skip(0).Take(5).Select(Function(b) CInt(b)).ToArray())
        Assert.Equal({1, 0, 1, 17, 113}, data.Skip(101 * 5).Take(5).Select(Function(b) CInt(b)).ToArray())

        Assert.True(Connect_SecurEye("4", "127.0.0.1", "NETWORK", 5006, 0, 0, 0, 0))
        Dim failed As DataTable = Restore_SmackBio(4, "Finger", backup, backup.Clone(), False)
        Assert.Equal(0, failed.Rows.Count)
        Assert.Equal("template|101|0|0|" & Convert.ToBase64String(bytes), TemplateOf(deviceFile, 4, "101"))
    End Sub

    ' frmDevAdmin on an SBXPC terminal: Get Device Info fills the labels and Get Company Name shows
    ' the name that the terminal's display holds.
    <Fact>
    Public Sub DeviceAdminShowsTheSbxpcInfoAndCompanyName()
        Setup("device|3|127.0.0.1|5005|SB0003|Sunrise Foods",
              "user|101|Asha||1|1|",
              "punch|101|2024-03-04 09:02:00|1|0|1")
        Using form As New frmDevAdmin("ACCESS")
            Dim info As String() = Nothing
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Dim devices As CustomComboBox = Find(Of CustomComboBox)(form, "cboDeviceName")
                    devices.SelectedIndex = Enumerable.Range(0, devices.Items.Count).First(Function(i) CStr(devices.Items(i).Col1) = "Store")
                    Find(Of Button)(form, "btnConnect").PerformClick()
                    Find(Of Button)(form, "btnGetDevInfo").PerformClick()
                    info = {"lblDevId", "lblUserCnt", "lblTotRec", "txt_DevSno"}.Select(Function(n) Find(Of Control)(form, n).Text).ToArray()
                    Find(Of Button)(form, "btnGetCompany").PerformClick()
                End Sub)
            Assert.Equal({"Device information fetch successfully", "Get Organisation name successfully"}, seen.ToArray())
            Assert.Equal({"3", "1", "1", "SB0003"}, info)
            Assert.Equal("Sunrise Foods", Find(Of Control)(form, "txtCompDisp").Text)
        End Using
    End Sub

    ' frmDevAdmin's Exit while connected to a RealTime clock closes the clock's port and its host.
    <Fact>
    Public Sub DeviceAdminExitClosesTheConnectedRealTimeClock()
        Setup("device|5|127.0.0.1|5010|RT0005|")
        Execute(G_ConString, "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (5,'5','Clock','1','IN/OUT','NETWORK','Finger','127.0.0.1',5010,0,0,0,'ONLINE','FP','RealTime',7,0)")
        myStartupForm = New TimeMain1()
        Using form As New frmDevAdmin("ACCESS")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Dim devices As CustomComboBox = Find(Of CustomComboBox)(form, "cboDeviceName")
                    devices.SelectedIndex = Enumerable.Range(0, devices.Items.Count).First(Function(i) CStr(devices.Items(i).Col1) = "Clock")
                    Find(Of Button)(form, "btnConnect").PerformClick()
                    Find(Of Button)(form, "btn_Exit").PerformClick()
                End Sub)
            Assert.Empty(seen)
            Assert.True(RealTimeFPclock.IsDisposed)
        End Using
        myStartupForm.Dispose()
    End Sub

    ' frmDevAdmin signed in as a user of a role, not the Admin: Connect reads the form's rights from
    ' its Access database, with no error, and the terminal's actions and Dis-Connect stay open.
    <Fact>
    Public Sub DeviceAdmin_UserOfARoleConnects_KeepsTheDeviceActionsOpen()
        Setup("device|3|127.0.0.1|5005|SB0003|", "user|101|Asha||1|1|")
        Execute(G_ConString, "insert into role_user_relation (roleid,userid) values (40,2)")
        intGlobalUserID = 2
        Try
            Using form As New frmDevAdmin("ACCESS")
                Dim open As Boolean() = Nothing
                Dim seen As List(Of String) = Answering(
                    Sub()
                        form.Show()
                        Dim devices As CustomComboBox = Find(Of CustomComboBox)(form, "cboDeviceName")
                        devices.SelectedIndex = Enumerable.Range(0, devices.Items.Count).First(Function(i) CStr(devices.Items(i).Col1) = "Store")
                        Find(Of Button)(form, "btnConnect").PerformClick()
                        open = {"btnConnect", "btnGetDevInfo", "btnGetCompany"}.Select(Function(n) Find(Of Button)(form, n).Enabled).ToArray()
                    End Sub)
                Assert.Empty(seen)
                Assert.Equal({True, True, True}, open)
            End Using
        Finally
            intGlobalUserID = 1
        End Try
    End Sub

    ' Employee From Device (frmEmpFrmDevice) on an SBXPC terminal: the first download counts its
    ' one employee and the save is declined; after the terminal's user is removed, a second
    ' download counts none, so it says so and asks no save.
    <Fact>
    Public Sub EmployeeDownloadCountsOnlyItsOwnEmployees()
        Dim deviceFile As String = Setup("device|3|127.0.0.1|5005|SB0003|", "user|201|Ravi||0|1|")
        Using form As New frmEmpFrmDevice("ACCESS")
            Dim seen As New List(Of String)
            ' The grid's image cell meets the blank photo of a terminal without a camera on each
            ' paint; the window's message loop notes that error and goes on.
            Dim onError As Threading.ThreadExceptionEventHandler = Sub(sender, e) Return
            AddHandler Application.ThreadException, onError
            Dim download As Action =
                Sub()
                    ProgramForms.Answering("MessageBoxForm",
                        Sub(box)
                            Dim text As String = CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                            seen.Add(text)
                            box.DialogResult = If(text.StartsWith("Do you want to save"), DialogResult.No, DialogResult.OK)
                        End Sub,
                        Sub() form.btnDownload.PerformClick())
                End Sub
            Try
                form.Show()
                Dim devices As DataTable = GetType(frmEmpFrmDevice).GetField("Dt_Device", Hidden).GetValue(form)
                devices.Select("Dev_Name='Store'")(0)("chk") = 1
                download()
                Assert.Equal({"Total 1 Employee Downloaded successfully", "Do you want to save Employee..!"}, seen.ToArray())
                seen.Clear()
                File.WriteAllLines(deviceFile, {"device|3|127.0.0.1|5005|SB0003|"})
                download()
                Assert.Equal({"Sorry no records for download"}, seen.ToArray())
            Finally
                RemoveHandler Application.ThreadException, onError
            End Try
        End Using
    End Sub

    ' The restore screen's Access rows (GetEmployee4Restore) written back by mZKteco.Restore_ZKteco:
    ' the user comes back with the name, card and template of the backup row.
    <Fact>
    Public Sub ZktecoRestoreWritesTheBackedUpName()
        Dim deviceFile As String = Setup("device|1|127.0.0.1|4370|ZK0001|")
        Execute(G_ConString, "insert into Mst_DevBackup (Device_Id,Enroll_No,EnrollName,Finger_No,Privilige_,Password_,CardData,FP_Data_String,Backup_Date,User_EnbStat,User_Flag,FaceLength) values ('2','101','Asha K',0,0,0,'5501','TPL101',#2024-03-04#,1,1,6)")
        Dim rows As DataTable
        Using d As New BCLDevice(G_ConString, 0, "ACCESS")
            rows = d.GetEmployee4Restore("2", "restore", "ACCESS")
        End Using
        Assert.True(Connect_Zkeeper(2, "127.0.0.1", "NETWORK", 4370, 0, 0, 0, 0))
        Dim failed As DataTable = Restore_ZKteco("Finger", rows, rows.Clone())
        axCZKEM1.Disconnect()
        Assert.Equal(0, failed.Rows.Count)
        Assert.Equal({"device|1|127.0.0.1|4370|ZK0001|", "user|101|Asha K||0|1|5501", "template|101|0|1|TPL101"}, File.ReadAllLines(deviceFile))
    End Sub

    ' A Face & Finger terminal takes back both the finger and the face (Finger_No 50) of a backup.
    <Fact>
    Public Sub ZktecoRestoreToAFaceAndFingerTerminalWritesTheFace()
        Dim deviceFile As String = Setup("device|1|127.0.0.1|4370|ZK0001|")
        Execute(G_ConString, "insert into Mst_DevBackup (Device_Id,Enroll_No,EnrollName,Finger_No,Privilige_,Password_,CardData,FP_Data_String,Backup_Date,User_EnbStat,User_Flag,FaceLength) values ('2','101','Asha K',0,0,0,'','TPL101',#2024-03-04#,1,1,6)",
            "insert into Mst_DevBackup (Device_Id,Enroll_No,EnrollName,Finger_No,Privilige_,Password_,CardData,Face_Data,Backup_Date,User_EnbStat,FaceLength) values ('2','101','Asha K',50,0,0,'','FACE101',#2024-03-04#,1,7)")
        Dim rows As DataTable
        Using d As New BCLDevice(G_ConString, 0, "ACCESS")
            rows = d.GetEmployee4Restore("2", "restore", "ACCESS")
        End Using
        Assert.True(Connect_Zkeeper(2, "127.0.0.1", "NETWORK", 4370, 0, 0, 0, 0))
        Restore_ZKteco("Face & Finger", rows, rows.Clone())
        axCZKEM1.Disconnect()
        Assert.Equal({"template|101|0|1|TPL101", "template|101|50|0|FACE101"}, File.ReadAllLines(deviceFile).Skip(2).OrderBy(Function(l) l).ToArray())
    End Sub

    ' mZKteco.DeleteEmployee_ZKteco: a letter-bearing enroll number (a terminal that takes letters in
    ' its IDs) loses its own finger, not that finger of the row before it.
    <Fact>
    Public Sub ZktecoDeleteOfALetterEnrollNumberDeletesItsOwnFinger()
        Dim deviceFile As String = Setup("device|1|127.0.0.1|4370|ZK0001|", "user|101|Asha||0|1|", "user|A12|Ravi||0|1|", "template|101|0|1|T0", "template|101|1|1|T1", "template|A12|1|1|R1")
        Dim rows As New DataTable
        rows.Columns.Add("Enroll_No") : rows.Columns.Add("Finger_No")
        rows.Rows.Add("101", "0") : rows.Rows.Add("A12", "1")
        Assert.True(Connect_Zkeeper(2, "127.0.0.1", "NETWORK", 4370, 0, 0, 0, 0))
        Assert.Equal(0, DeleteEmployee_ZKteco(rows, rows.Clone()).Rows.Count)
        axCZKEM1.Disconnect()
        Assert.Equal({"template|101|1|1|T1"}, File.ReadAllLines(deviceFile).Where(Function(l) l.StartsWith("template|")).ToArray())
    End Sub

    ' frmBackUpFingre.Backup_FingerFace reads a ZKTeco user and his finger into the backup table
    ' that CreateTable makes.
    <Fact>
    Public Sub ZktecoFingerFaceBackupReadsTheUserAndHisFinger()
        Setup("device|1|127.0.0.1|4370|ZK0001|", "user|101|Asha||0|1|", "template|101|0|1|TPL101")
        Dim screen As New frmBackUpFingre("ACCESS")
        GetType(frmBackUpFingre).GetMethod("CreateTable", Hidden).Invoke(screen, Nothing)
        Assert.True(Connect_Zkeeper(1, "127.0.0.1", "NETWORK", 4370, 0, 0, 0, 0))
        GetType(frmBackUpFingre).GetMethod("Backup_FingerFace", Hidden).Invoke(screen, {1})
        Dim backup As DataTable = GetType(frmBackUpFingre).GetField("dbEnrollTble", Hidden).GetValue(screen)
        Assert.Equal({"101|52|", "101|0|TPL101"}, backup.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r("Enroll_No"), r("Finger_No"), r("Face_Data"))).ToArray())
    End Sub

    ' mZKteco.SetAdmin_ZKteco: a card that the terminal does not hold yet, after one whose user has a
    ' password and a card, is written as an admin of its own, without that password and card.
    <Fact>
    Public Sub ZktecoAdminOfANewCardTakesNotThePreviousUsersPasswordAndCard()
        Dim deviceFile As String = Setup("device|1|127.0.0.1|4370|ZK0001|", "user|101|Asha K|1234|0|1|5501")
        Dim cards As New DataTable
        cards.Columns.Add("card_no") : cards.Columns.Add("Name")
        cards.Rows.Add("101", "Asha K") : cards.Rows.Add("102", "Ravi M")
        Assert.True(Connect_Zkeeper(2, "127.0.0.1", "NETWORK", 4370, 0, 0, 0, 0))
        Dim failed As DataTable = SetAdmin_ZKteco(cards, cards.Clone(), 3, "ACCESS")
        axCZKEM1.Disconnect()
        Assert.Equal(0, failed.Rows.Count)
        Assert.Equal({"device|1|127.0.0.1|4370|ZK0001|", "user|101|Asha K|1234|3|1|5501", "user|102|Ravi M||3|1|"}, File.ReadAllLines(deviceFile))
    End Sub

    ' frmEmpUpDown's Delete on a WitEasy terminal: the ticked user goes from the terminal, the other
    ' stays.
    <Fact>
    Public Sub WitEasyDeleteTakesTheTickedUserOffTheTerminal()
        Dim deviceFile As String = Setup("device|6|127.0.0.1|5020|WE0006|", "user|101|Asha|1234|0|1|", "user|202|Ravi|5678|0|1|")
        Assert.True(Connect_Witeasy(6, "", "USB", 0, 0, 0, 0, "", 0, False))
        Using form As New frmEmpUpDown("WitGate", "6", "USB", "", 0, 0, 0, 0, "ONLINE", "TimeWatch", "FK", "DELETE", "", "Finger", 4, 0, "ACCESS")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Dim rows As DataSet = GetType(frmEmpUpDown).GetField("dsEnrolls", Hidden).GetValue(form)
                    rows.Tables(0).Select("Enroll_No='101'")(0)("Sel") = True
                    Find(Of Button)(form, "btnOperation").PerformClick()
                End Sub)
            Assert.Equal({ConfirmationMessage(MessageBoxMessage.Delete), "Selected Employee Delete Successfully...!"}, seen.ToArray())
        End Using
        Assert.Equal({"device|6|127.0.0.1|5020|WE0006|", "user|202|Ravi|5678|0|1|"}, File.ReadAllLines(deviceFile))
    End Sub

    ' frmEmpUpDown's Delete screen on a Hanvon face terminal that holds a user opens with no error.
    <Fact>
    Public Sub HanvonDeleteScreenOpensWithoutAnError()
        Setup("device|7|127.0.0.1|9922|HV0007|", "user|301|Mira||0|1|")
        Using form As New frmEmpUpDown("FaceGate", "7", "NETWORK", "127.0.0.1", 9922, 0, 0, 0, "ONLINE", "Hanvon", "FaceID", "DELETE", "", "Face", 6, 0, "ACCESS")
            Assert.Empty(Answering(Sub() form.Show()))
        End Using
    End Sub

    ' The backup merge (BCLDevice.InsertDeviceBackUP, as frmEmpUpDown's Backup calls it after staging
    ' the rows): a device's staged finger and face rows replace that device's rows only, so the
    ' backups of devices 2 and 3 both stay, and a second backup of device 2 replaces its own. Each
    ' merge returns True once it has committed.
    <Fact>
    Public Sub BackupOfOneDeviceKeepsTheOtherDevicesRows()
        Dim cs As String = NewDatabase()
        Using d As New BCLDevice(cs, 0, "ACCESS")
            For Each dev As String In {"2", "3", "2"}
                Execute(cs, "insert into Temp_Mst_DevBackup (Device_Id,Enroll_No,EnrollName,Finger_No,Privilige_,Password_,CardData,FP_Data_String,Backup_Date) values ('" & dev & "','101','Asha K',0,0,0,'','TPL',#2024-03-04#)",
                    "insert into Temp_tbl_FaceBackup (Dev_Code,Card_No,Face_Data,Backup_Date) values ('" & dev & "','101','FACE',#2024-03-04#)")
                Assert.True(d.InsertDeviceBackUP("InsertDeviceBackUP", "ACCESS"))
            Next
        End Using
        Dim Rows = Function(sql As String) Query(cs, sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
        Assert.Equal({"2|101|0", "3|101|0"}, Rows("select Device_Id, Enroll_No, Finger_No from Mst_DevBackup order by Device_Id"))
        Assert.Equal({"2|101", "3|101"}, Rows("select Dev_Code, Card_No from tbl_FaceBackup order by Dev_Code"))
    End Sub

    ' Employee Wise Punch (frmPunch_Correction, raw punches): F10 takes a punch off the grid, F9 on the
    ' grid left empty adds one, and Save leaves in Tran_DeviceAttRec the punches that the grid shows.
    <Fact>
    Public Sub EmployeeWisePunchRemovesAndAddsPunches()
        Setup("device|1|127.0.0.1|4370|ZK0001|")
        Execute(G_ConString, "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id) values (#2024-03-04#,1,'101',#2024-03-04#,#2024-03-04 09:02:00#,'2',1,'IN/OUT',#2024-03-04 09:02:00#,'Fp','Device','A',0,1,'',0,1)")
        Using form As New frmPunch_Correction(1, "Asha K", "MODIFY", #3/1/2024#, #3/31/2024#, "101", 1, 0, "PUNCH_CORRECTION", "ACCESS")
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_Attendance")
            Dim Press = Sub(key As Keys) GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(grid, {New KeyEventArgs(key)})
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Assert.Equal(1, grid.RowCount)
                    grid.CurrentCell = grid.Item("att_punchrecdate", 0)
                    Press(Keys.F10)
                    Assert.Equal(0, grid.RowCount)
                    Press(Keys.F9)
                    Assert.Equal(1, grid.RowCount)
                    grid.Item("att_punchrecdate", 0).Value = #3/5/2024 10:15:00 AM#
                    Find(Of Button)(form, "btn_Save").PerformClick()
                End Sub)
            Assert.Equal({"Do You Want to Remove Selected Punch", ConfirmationMessage(MessageBoxMessage.Save), "Punch Updated For Selected Employee...!"}, seen.ToArray())
        End Using
        Dim punches As DataTable = Query(G_ConString, "select Att_PunchRecDate, Punch_Tag from Tran_DeviceAttRec where Emp_id=1")
        Assert.Equal({"2024-03-05 10:15|Manual"}, punches.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0)).ToString("yyyy-MM-dd HH:mm") & "|" & r(1)).ToArray())
    End Sub

    ' Employee Wise Punch's Auto Correct sets out times at the picker's time of day (its date is
    ' today's) only where that is later than the in time: a past day's 10:00-19:00 keeps its out
    ' time for a picker at 09:30.
    <Fact>
    Public Sub EmployeeWiseAutoCorrectKeepsAnOutTimeOfADayThatBeganAfterThePickerTime()
        Setup("device|1|127.0.0.1|4370|ZK0001|")
        For Each punch As String In {"#2024-03-04 10:00:00#", "#2024-03-04 19:00:00#"}
            Execute(G_ConString, "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id) values (#2024-03-04#,1,'101',#2024-03-04#," & punch & ",'2',1,'IN/OUT'," & punch & ",'Fp','Device','A',0,1,'',0,1)")
        Next
        Using form As New frmPunch_Correction(1, "Asha K", "MODIFY", #3/1/2024#, #3/31/2024#, "101", 1, 0, "PUNCH_CORRECTION", "ACCESS")
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_Attendance")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Find(Of ComboBox)(form, "ddl_EntryMode").SelectedIndex = 0
                    Find(Of DateTimePicker)(form, "dtp_AutoTime").Value = Date.Today.AddMinutes(570)
                    Find(Of Button)(form, "btn_AutoCorrect").PerformClick()
                End Sub)
            Assert.Equal({"Do You Wish To Auto Correct For Out Punch....?"}, seen.ToArray())
            Assert.Equal(#3/4/2024 7:00:00 PM#, CDate(grid.Item("out_time", 0).Value))
        End Using
    End Sub

    ' Date Wise Punch (frmAddManual_Punch): Apply sets the day's in and out times of the ticked
    ' employees and Save stores them as two punches, with no error on the way.
    <Fact>
    Public Sub DateWisePunchSavesTheInAndOutPunches()
        Setup("device|1|127.0.0.1|4370|ZK0001|")
        Dim chosen As New DataTable
        chosen.Columns.Add("employee_id", GetType(Integer))
        chosen.Rows.Add(1)
        CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        Using form As New frmAddManual_Punch("MODIFY", #3/4/2024#, New StringBuilder("1"), 0, "PUNCH_CORRECTION", "ACCESS")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Find(Of DateTimePicker)(form, "dtp_InTime").Value = #3/4/2024 9:00:00 AM#
                    Find(Of DateTimePicker)(form, "dtp_OutTime").Value = #3/4/2024 6:00:00 PM#
                    Find(Of Button)(form, "btn_Apply").PerformClick()
                    Find(Of Button)(form, "btn_Save").PerformClick()
                    Application.DoEvents()
                End Sub)
            Assert.Equal({"Are You Sure To Apply For All Employee....?", ConfirmationMessage(MessageBoxMessage.Save), "Punch Updated For Selected Employee...!"}, seen.ToArray())
        End Using
        Dim punches As DataTable = Query(G_ConString, "select Att_PunchRecDate, Dev_Id from Tran_DeviceAttRec where Emp_id=1 order by Att_PunchRecDate")
        Assert.Equal({"2024-03-04 09:00|1", "2024-03-04 18:00|1"}, punches.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0)).ToString("yyyy-MM-dd HH:mm") & "|" & r(1)).ToArray())
    End Sub

    ' Date Wise Punch: an out time two days after the in time is put back to the in time, and the
    ' row's total minutes follow it.
    <Fact>
    Public Sub DateWiseOutTimeRejectedAsOverADayLeavesNoMinutes()
        Setup("device|1|127.0.0.1|4370|ZK0001|")
        Dim chosen As New DataTable
        chosen.Columns.Add("employee_id", GetType(Integer))
        chosen.Rows.Add(1)
        CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        Using form As New frmAddManual_Punch("MODIFY", #3/4/2024#, New StringBuilder("1"), 0, "PUNCH_CORRECTION", "ACCESS")
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_Attendance")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Find(Of DateTimePicker)(form, "dtp_InTime").Value = #3/4/2024 9:00:00 AM#
                    Find(Of DateTimePicker)(form, "dtp_OutTime").Value = #3/4/2024 6:00:00 PM#
                    Find(Of Button)(form, "btn_Apply").PerformClick()
                    grid.CurrentCell = grid.Item("out_time", 0)
                    grid.BeginEdit(True)
                    CType(grid.EditingControl, DateTimePicker).Value = #3/6/2024 10:00:00 AM#
                    grid.EndEdit()
                End Sub)
            Assert.Equal({"Are You Sure To Apply For All Employee....?", "Out Time can not be greater than 1 Day"}, seen.ToArray())
            Assert.Equal(#3/4/2024 9:00:00 AM#, CDate(grid.Item("out_time", 0).Value))
            Assert.Equal(0, CInt(grid.Item("total_min", 0).Value))
        End Using
    End Sub

    ' Date Wise Punch: an out time typed before the in time is put back to the row's out time.
    <Fact>
    Public Sub DateWiseOutTimeBeforeTheInTimeIsPutBack()
        Setup("device|1|127.0.0.1|4370|ZK0001|")
        Dim chosen As New DataTable
        chosen.Columns.Add("employee_id", GetType(Integer))
        chosen.Rows.Add(1)
        CraeteStaticBulk_EmpTable(chosen, "ACCESS", "TABLE", "Emp")
        Using form As New frmAddManual_Punch("MODIFY", #3/4/2024#, New StringBuilder("1"), 0, "PUNCH_CORRECTION", "ACCESS")
            Dim grid As DataGridView = Find(Of DataGridView)(form, "dgv_Attendance")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Find(Of DateTimePicker)(form, "dtp_InTime").Value = #3/4/2024 9:00:00 AM#
                    Find(Of DateTimePicker)(form, "dtp_OutTime").Value = #3/4/2024 6:00:00 PM#
                    Find(Of Button)(form, "btn_Apply").PerformClick()
                    grid.CurrentCell = grid.Item("out_time", 0)
                    grid.BeginEdit(True)
                    Dim picker As DateTimePicker = CType(grid.EditingControl, DateTimePicker)
                    GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(picker, {New KeyPressEventArgs("8"c)})
                    picker.Value = #3/4/2024 8:00:00 AM#
                    grid.EndEdit()
                End Sub)
            Assert.Equal({"Are You Sure To Apply For All Employee....?", "Out Time can not be Less than Enter Time"}, seen.ToArray())
            Assert.Equal(#3/4/2024 6:00:00 PM#, CDate(grid.Item("out_time", 0).Value))
        End Using
    End Sub

    ' Import Punch from File (frmImportTxtNew) of a Face terminal's log saves its punch when the
    ' staging table of an earlier import is still there.
    <Fact>
    Public Sub FaceLogImportSavesThePunchAfterAnEarlierImport()
        Setup()
        Execute(G_ConString, "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,Brand,BIndex,IsCloud) values (7,'7','FaceGate','1','IN/OUT','NETWORK','Face','127.0.0.1',9922,0,0,0,'ONLINE','S-F1K','Hanvon',6,0)",
                "create table tmpTxtImport (sno number)")
        Dim log As String = Path.GetTempFileName()
        File.WriteAllLines(log, {"time=""2024-03-04 09:02:00"" id=""101"" name=""Asha"" workcode=""0"" status=""0"" verify=""FP"""})
        Using form As New frmImportTxtNew("ACCESS")
            Dim seen As List(Of String) = Answering(
                Sub()
                    form.Show()
                    Dim devices As CustomComboBox = Find(Of CustomComboBox)(form, "cboDeviceName")
                    devices.SelectedIndex = Enumerable.Range(0, devices.Items.Count).First(Function(i) CStr(devices.Items(i).Col1) = "FaceGate")
                    GetType(frmImportTxtNew).GetMethod("Create_AttData", Hidden).Invoke(form, Nothing)
                    GetType(frmImportTxtNew).GetMethod("Download_Hanvon", Hidden).Invoke(form, {log})
                    GetType(frmImportTxtNew).GetField("strTag", Hidden).SetValue(form, "2")
                    Find(Of DateTimePicker)(form, "dtpFrom").Value = #3/4/2024#
                    Find(Of DateTimePicker)(form, "dtpTo").Value = #3/4/2024#
                    Find(Of Button)(form, "btnSave").Enabled = True
                    Find(Of Button)(form, "btnSave").PerformClick()
                End Sub)
            Assert.Equal({"Are you sure to save punch record from 04/03/2024 to 04/03/2024", ResultMessage(MessageBoxMessage.Save)}, seen.ToArray())
        End Using
        Dim punches As DataTable = Query(G_ConString, "select Att_PunchRecDate, Dev_Id from Tran_DeviceAttRec where Emp_id=1")
        Assert.Equal({"2024-03-04 09:02|7"}, punches.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r(0)).ToString("yyyy-MM-dd HH:mm") & "|" & r(1)).ToArray())
    End Sub

    ' mRealTime.GetCompany_RealTime returns the name that the clock's display holds.
    <Fact>
    Public Sub RealTimeClockGivesItsCompanyName()
        Setup("device|5|127.0.0.1|5010|RT0005|Sunrise Foods")
        RealTimeFPclock = New RealTimeOcx()
        Assert.True(Connect_RealTime(RealTimeFPclock.AxFPCLOCK, "5", "127.0.0.1", "NETWORK", 5010, 0, 0, 0, "0"))
        Assert.Equal("Sunrise Foods", GetCompany_RealTime())
    End Sub

    ' mWitEasy.GetCompany_WitEasy returns the name that the terminal's display holds, and leaves it there.
    <Fact>
    Public Sub WitEasyTerminalGivesItsCompanyName()
        Dim deviceFile As String = Setup("device|6|127.0.0.1|5020|WE0006|Sunrise Foods")
        Assert.True(Connect_Witeasy(6, "", "USB", 0, 0, 0, 0, "", 0, False))
        Assert.Equal("Sunrise Foods", GetCompany_WitEasy(1))
        Assert.Equal({"device|6|127.0.0.1|5020|WE0006|Sunrise Foods"}, File.ReadAllLines(deviceFile))
    End Sub

    ' mWitEasy.Backup_WitEasy keeps the data of a face (backup number 50).
    <Fact>
    Public Sub WitEasyBackupKeepsTheFaceData()
        Setup("device|6|127.0.0.1|5020|WE0006|", "user|101|Asha||0|1|", "template|101|50|0|" & Convert.ToBase64String({7, 8, 9}))
        Dim screen As New frmBackUpFingre("ACCESS")
        GetType(frmBackUpFingre).GetMethod("CreateTable", Hidden).Invoke(screen, Nothing)
        Assert.True(Connect_Witeasy(6, "", "USB", 0, 0, 0, 0, "", 0, False))
        Dim backup As DataTable = Backup_WitEasy(GetType(frmBackUpFingre).GetField("dbEnrollTble", Hidden).GetValue(screen), 1)
        Dim face As Byte() = backup.Select("Finger_No=50")(0)("FP_Data_Binary")
        Assert.Equal({7, 8, 9}, face.Take(3).Select(Function(b) CInt(b)).ToArray())
    End Sub

    ' mWitEasy.SetAdmin_WitEasy lists a card that the terminal does not hold as failed.
    <Fact>
    Public Sub WitEasyAdminOfACardNotOnTheTerminalFails()
        Setup("device|6|127.0.0.1|5020|WE0006|", "user|202|Ravi||0|1|")
        Assert.True(Connect_Witeasy(6, "", "USB", 0, 0, 0, 0, "", 0, False))
        Dim cards As New DataTable
        cards.Columns.Add("card_no")
        cards.Rows.Add("101")
        Assert.Equal(1, SetAdmin_WitEasy(1, 1, "ACCESS", cards, cards.Clone()).Rows.Count)
    End Sub
End Class
