' Stand-in for H_Bio, the HSeries terminal library (over a native Windows DLL) that mHseries calls:
' the members that the program uses, working on a stand-in terminal of the device file
' (stubs/DeviceFile). CmdOpenDevice finds the terminal by the address and port of the DevInfo that
' it is handed, OpenCom and CmdOpenDeviceByUsb by machine number; calls return 0 for success, and a
' terminal that the file doesn't hold refuses with 1 (no link), a missing user with 2.
' CmdDeleteUserInfo returns how many users it removed. Fingers 1-10 are templates 0-9 of the file;
' a user's card and password are his card and password. Log records carry the punch's in/out mode
' as record type and its verify mode in cLogType, and its time in seconds from 2000-01-01. Calls
' that the native library answers by filling the caller's array from its first element do so here
' too, through System.Runtime.CompilerServices.Unsafe.
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Public Module H_Bio
    Private Const Ok As Integer = 0, NoLink As Integer = 1, NoUser As Integer = 2
    Public Const MAXFINGER As Integer = 9, MAXDAILYENTRY As Integer = 100, MAX_RECORD_TYPE As Integer = 7
    Private ReadOnly Epoch As New Date(2000, 1, 1)
    Private dev As DeviceFile

    Public Enum RECORD_TYPE
        ENTER_ATT
        EXIT_ATT
        BREAK_OUT
        RETURN_BACK
        OVERTIME_IN
        OVERTIME_OUT
        SPECIAL_1
    End Enum

    Public Enum FingerNumber
        FINGER_PASSWORD = 10
        FINGER_CARD = 11
    End Enum

    Public Enum VerifyType As Byte
        VERIFY_FP = 1
        VERIFY_PWD = 2
        VERIFY_CARD = 3
    End Enum

    Public Enum UserType As Byte
        Normal
        Admin
    End Enum

    <StructLayout(LayoutKind.Sequential)>
    Public Structure DevInfo
        Public IsTCP As Integer
        Public port As Integer
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public IpAddr As Byte()
    End Structure

    Public devInfoArray As DevInfo

    Public Structure SySystemInfo
        Public cSerialNum, cManuName, cDevName, cAlgVer, cFirmwareVer As Byte()
        Public wAdminCnt, wUserCnt, wFpCnt, wCardCnt, wPwsCnt, wLogCnt, wAttLogCnt, wAdminLogCnt As UShort
    End Structure

    Public Structure SyUserInfo
        Public wUserID As UShort
        Public strName As String
        Public sUserType, cVerifyType, sEnrollStatus As Byte
        Public cValidTime As Byte()
        Public MbIndex As UShort()
    End Structure

    Public Structure SyUserInfoExt
        Public sUserInfo As SyUserInfo
        Public dwCardID, dwPws As UInteger
    End Structure

    Public Structure SyFingerTemplate
        Public data As Byte()
    End Structure

    Public Structure SyLogRecord
        Public wUserID As UShort
        Public cLogType As Byte
        Public sRecordTime As UInteger
    End Structure

    ' Connecting.
    Public Function CmdOpenDevice(ByVal kind As Integer, ByVal info As IntPtr, ByVal machineNumber As Integer, ByVal password As UInteger, ByVal flag As Integer) As Integer
        Dim d As DevInfo = Marshal.PtrToStructure(info, GetType(DevInfo))
        Return Attach(DeviceFile.FindNet(String.Join(".", d.IpAddr), d.port))
    End Function

    Public Function CmdOpenDeviceByUsb(ByVal deviceName As String, ByVal machineNumber As Integer, ByVal password As UInteger, ByVal flag As Integer) As Integer
        Return Attach(DeviceFile.FindNumber(machineNumber))
    End Function

    Public Function OpenCom(ByVal port As String, ByVal machineNumber As Integer, ByVal baudRate As Integer) As Boolean
        Return Attach(DeviceFile.FindNumber(machineNumber)) = Ok
    End Function

    Private Function Attach(ByVal d As DeviceFile) As Integer
        dev = d
        Return Linked()
    End Function

    Private Function Linked() As Integer
        Return If(dev Is Nothing, NoLink, Ok)
    End Function

    Public Function CmdTestConn2Device() As Integer
        Return Linked()
    End Function

    Public Sub CloseCom()
        dev = Nothing
    End Sub

    Public Sub CloseComMain()
        dev = Nothing
    End Sub

    Public Function CmdLockDevice() As Integer
        Return Linked()
    End Function

    Public Function CmdUnLockDevice() As Integer
        Return Linked()
    End Function

    Public Function pubIPAddrToByteArray(ByVal ipAddress As String, ByRef bytes As Byte()) As Integer
        Dim parts() As String = ipAddress.Trim().Split("."c)
        For i As Integer = 0 To Math.Min(3, parts.Length - 1)
            bytes(i) = CByte(Val(parts(i)))
        Next
        Return Ok
    End Function

    Public Function HexByte2Char(ByVal value As Byte) As String
        Return value.ToString("X2")
    End Function

    ' The clock.
    Public Function CmdGetTime(ByRef year As Integer, ByRef month As Byte, ByRef day As Byte, ByRef dayOfWeek As Byte, ByRef hour As Byte, ByRef minute As Byte, ByRef second As Byte) As Integer
        If dev Is Nothing Then Return NoLink
        Dim c As Date = dev.Clock
        year = c.Year : month = c.Month : day = c.Day : dayOfWeek = c.DayOfWeek : hour = c.Hour : minute = c.Minute : second = c.Second
        Return Ok
    End Function

    Public Function CmdSetDeviceTime(ByVal year As Integer, ByVal month As Byte, ByVal day As Byte, ByVal dayOfWeek As Byte, ByVal hour As Byte, ByVal minute As Byte, ByVal second As Byte) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Clock = New Date(year, month, day, hour, minute, second)
        Return Saved()
    End Function

    Private Function Saved() As Integer
        dev.Save()
        Return Ok
    End Function

    Public Function CmdGetSystemInfo(ByRef info As SySystemInfo) As Integer
        If dev Is Nothing Then Return NoLink
        info.cSerialNum = New Byte(12) {}
        Text.Encoding.ASCII.GetBytes(Left(dev.Serial, 13)).CopyTo(info.cSerialNum, 0)
        info.wAdminCnt = dev.Count("managers") : info.wUserCnt = dev.Count("users") : info.wFpCnt = dev.Count("fingers")
        info.wCardCnt = dev.Count("cards") : info.wPwsCnt = dev.Count("passwords")
        info.wLogCnt = dev.Count("punches") : info.wAttLogCnt = info.wLogCnt : info.wAdminLogCnt = 0
        Return Ok
    End Function

    ' Users.
    Public Function CmdGetCount(ByRef userCount As UShort) As Integer
        If dev Is Nothing Then Return NoLink
        userCount = dev.Users.Count
        Return Ok
    End Function

    ''' <summary>Fills the caller's array, from its element first on, with up to count user IDs.</summary>
    Public Function CmdGetAllValidUserID(ByRef first As UShort, ByVal count As UShort) As Integer
        If dev Is Nothing Then Return NoLink
        For i As Integer = 0 To Math.Min(count, dev.Users.Count) - 1
            Store(Unsafe.Add(first, i), CUShort(Val(dev.Users(i).Enroll)))
        Next
        Return Ok
    End Function

    Private Sub Store(Of T)(ByRef target As T, ByVal value As T)
        target = value
    End Sub

    Public Function CmdGetUserInfo(ByRef info As SyUserInfoExt, ByVal userId As UShort) As Integer
        If dev Is Nothing Then Return NoLink
        Dim u As DeviceUser = dev.FindUser(CStr(userId))
        If u Is Nothing Then Return NoUser
        info.dwCardID = Val(u.Card) : info.dwPws = Val(u.Password)
        info.sUserInfo.wUserID = userId : info.sUserInfo.strName = u.Name : info.sUserInfo.sUserType = u.Privilege
        info.sUserInfo.cValidTime = New Byte(2) {}
        info.sUserInfo.MbIndex = New UShort(MAXFINGER) {}
        For f As Integer = 0 To MAXFINGER
            If dev.FindTemplate(u.Enroll, f) IsNot Nothing Then info.sUserInfo.MbIndex(f) = f + 1
        Next
        Return Ok
    End Function

    ''' <summary>Writes the user (name, type, card and password), adding him when new.</summary>
    Public Function CmdSetUserInfo(ByRef info As SyUserInfoExt, ByVal userId As UShort) As Integer
        If dev Is Nothing Then Return NoLink
        Dim u As DeviceUser = dev.SetUser(CStr(userId))
        u.Name = Trim(info.sUserInfo.strName) : u.Privilege = info.sUserInfo.sUserType
        u.Card = If(info.dwCardID = 0, "", CStr(info.dwCardID)) : u.Password = If(info.dwPws = 0, "", CStr(info.dwPws))
        Return Saved()
    End Function

    ''' <summary>Registers a user who has no fingerprint, by card or password.</summary>
    Public Function CmdReg(ByRef info As SyUserInfoExt, ByVal mode As Byte) As Integer
        Return CmdSetUserInfo(info, info.sUserInfo.wUserID)
    End Function

    ''' <summary>Removes the user; returns how many were removed.</summary>
    Public Function CmdDeleteUserInfo(ByVal userId As Integer, ByVal flag As Integer) As Integer
        If dev Is Nothing OrElse Not dev.DeleteUser(CStr(userId)) Then Return 0
        Saved()
        Return 1
    End Function

    Public Function CmdClearAllUser() As Integer
        If dev Is Nothing Then Return NoLink
        dev.Users.Clear() : dev.Templates.Clear()
        Return Saved()
    End Function

    ' Fingerprints, numbered from 1.
    Public Function CmdGetUserFingerPrint(ByRef template As SyFingerTemplate, ByVal userId As UShort, ByVal finger As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        Dim t As DeviceTemplate = dev.FindTemplate(CStr(userId), finger - 1)
        If t Is Nothing Then Return NoUser
        template.data = New Byte(&H1FF) {}
        DeviceFile.Unpack(t.Data, template.data)
        Return Ok
    End Function

    ''' <summary>Announces a new set of fingerprints for the user: his old ones go.</summary>
    Public Function CmdSetCountOfUserFingerPrint(ByVal userId As UShort, ByVal count As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Templates.RemoveAll(Function(t) t.Enroll = CStr(userId) AndAlso t.Index <= MAXFINGER)
        Return Ok
    End Function

    Public Function CmdSetUserFingerPrint(ByRef template As SyFingerTemplate, ByVal userId As UShort, ByVal finger As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        dev.SetTemplate(CStr(userId), finger - 1, 0, DeviceFile.Pack(template.data))
        Return Saved()
    End Function

    ' The punch log.
    Public Function CmdGetCountOfValidDailyEntryRecord(ByRef count As Integer, ByRef position As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        count = dev.Punches.Count
        position = dev.Punches.Where(Function(p) Not p.IsNew).Count()
        Return Ok
    End Function

    ''' <summary>Fills the caller's array, from its element first on, with count records from start.</summary>
    Public Function CmdGetValidDailyEntryRecord(ByRef first As SyLogRecord, ByVal start As Integer, ByVal count As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        For i As Integer = 0 To count - 1
            If start + i >= dev.Punches.Count Then Exit For
            Dim p As DevicePunch = dev.Punches(start + i)
            Store(Unsafe.Add(first, i), New SyLogRecord With {.wUserID = Val(p.Enroll), .cLogType = CByte((p.Verify And 15) * 16 + (p.InOut And 15)), .sRecordTime = CUInt((p.Time - Epoch).TotalSeconds)})
        Next
        Return Ok
    End Function

    Public Sub DecodeSyDailyEntryType(ByVal logType As Byte, ByRef recordType As Byte, ByRef verifyMode As Byte, ByRef inOutMode As Byte, ByRef reserved As Byte, ByRef workCode As Byte)
        recordType = logType And 15 : inOutMode = recordType : verifyMode = logType \ 16 : reserved = 0 : workCode = 0
    End Sub

    Public Sub DecodeSyDailyEntryTime(ByVal recordTime As UInteger, ByRef second As Byte, ByRef minute As Byte, ByRef hour As Byte, ByRef day As Byte, ByRef month As Byte, ByRef year As UShort)
        Dim t As Date = Epoch.AddSeconds(recordTime)
        second = t.Second : minute = t.Minute : hour = t.Hour : day = t.Day : month = t.Month : year = t.Year
    End Sub

    Public Function CmdClearAllDailyEntry() As Integer
        If dev Is Nothing Then Return NoLink
        dev.Punches.Clear()
        Return Saved()
    End Function
End Module
