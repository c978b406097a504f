' Stand-in for mdlPublic, the FK_ functions of the WitEasy/TimeWatch terminal library (a native
' Windows DLL) that mWitEasy calls, working on a stand-in terminal of the device file
' (stubs/DeviceFile). FK_ConnectNet finds the terminal by address and port, FK_ConnectComm and
' FK_ConnectUSB by machine number, and return its handle (1); one that the file doesn't hold
' refuses with -2 (no open link). The other calls address the connected terminal whatever handle
' they pass, and return 1 for success, -6 for "not carried out" and -7 at the end of a list.
' Enrolments are numbered as DeviceFile.Enrollments says; a password or card travels as the first
' four bytes of the data array, a template as its bytes (1680 for a finger). FK_PutEnrollData
' keeps the change until FK_SaveEnrollData.
Public Module mdlPublic
    Private Const Done As Integer = 1, NoLink As Integer = -2, NotCarriedOut As Integer = -6, ListEnd As Integer = -7
    Private dev As DeviceFile
    Private entries As List(Of DeviceTemplate), entryAt As Integer
    Private log As List(Of DevicePunch), logAt As Integer

    Public Function FK_ConnectNet(ByVal machineNumber As Integer, ByVal ipAddress As String, ByVal port As Integer, ByVal timeout As Integer, ByVal protocol As Integer, ByVal password As Integer, ByVal license As Integer) As Integer
        Return Attach(DeviceFile.FindNet(ipAddress, port))
    End Function

    Public Function FK_ConnectComm(ByVal machineNumber As Integer, ByVal port As Integer, ByVal baudRate As Integer, ByVal telephone As String, ByVal waitDialTime As Integer, ByVal license As Integer, ByVal timeout As Integer) As Integer
        Return Attach(DeviceFile.FindNumber(machineNumber))
    End Function

    Public Function FK_ConnectUSB(ByVal machineNumber As Integer, ByVal license As Integer) As Integer
        Return Attach(DeviceFile.FindNumber(machineNumber))
    End Function

    Private Function Attach(ByVal d As DeviceFile) As Integer
        dev = d : entries = Nothing : log = Nothing
        Return If(d Is Nothing, NoLink, Done)
    End Function

    Public Sub FK_DisConnect(ByVal handle As Integer)
        dev = Nothing
    End Sub

    ''' <summary>Done when a terminal is connected, else NoLink.</summary>
    Private Function Linked() As Integer
        Return If(dev Is Nothing, NoLink, Done)
    End Function

    Private Function Saved() As Integer
        dev.Save()
        Return Done
    End Function

    Public Function FK_EnableDevice(ByVal handle As Integer, ByVal flag As Integer) As Integer
        ' The flag is ignored and the call only reports whether a terminal is connected, whereas
        ' on a real terminal a flag of 0 disables its own use until it is enabled again.
        Return Linked()
    End Function

    ''' <summary>Item 1 gives the serial number.</summary>
    Public Function FK_GetProductData(ByVal handle As Integer, ByVal index As Integer, ByRef data As String) As Integer
        If dev Is Nothing Then Return NoLink
        If index <> 1 Then Return NotCarriedOut
        data = dev.Serial
        Return Done
    End Function

    ''' <summary>1 managers, 2 users, 3 fingerprints, 4 passwords, 7 admin logs, 8 punches, 9 cards, 10 faces.</summary>
    Public Function FK_GetDeviceStatus(ByVal handle As Integer, ByVal status As Integer, ByRef value As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        Dim kinds() As String = Split(",managers,users,fingers,passwords,,,,punches,cards,faces", ",")
        value = If(status > 0 AndAlso status < kinds.Length, dev.Count(kinds(status)), 0)
        Return Done
    End Function

    ''' <summary>The stand-in keeps no device settings: each reads 0.</summary>
    Public Function FK_GetDeviceInfo(ByVal handle As Integer, ByVal info As Integer, ByRef value As Integer) As Integer
        value = 0
        Return Linked()
    End Function

    Public Function FK_GetDeviceTime(ByVal handle As Integer, ByRef time As Date) As Integer
        If dev Is Nothing Then Return NoLink
        time = dev.Clock
        Return Done
    End Function

    Public Function FK_SetDeviceTime(ByVal handle As Integer, ByVal time As Date) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Clock = time
        Return Saved()
    End Function

    ''' <summary>Message 0 is the text that the terminal's display shows.</summary>
    Public Function FK_SetNewsMessage(ByVal handle As Integer, ByVal index As Integer, ByVal message As String) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Message = message
        Return Saved()
    End Function

    Public Function FK_GetNewsMessage(ByVal handle As Integer, ByVal index As Integer, ByRef message As String) As Integer
        If dev Is Nothing Then Return NoLink
        message = dev.Message
        Return Done
    End Function

    ''' <summary>The stand-in terminal takes numeric enroll numbers.</summary>
    Public Function FK_GetIsSupportStringID(ByVal handle As Integer) As Integer
        ' A fixed answer here, whereas the library asks the connected terminal, so some terminals
        ' report that they take string enroll numbers.
        Return 0
    End Function

    ''' <summary>Every kind of enrolment is taken.</summary>
    Public Function FK_IsSupportedEnrollData(ByVal handle As Integer, ByVal backupNumber As Integer, ByRef supported As Integer) As Integer
        supported = 1
        Return Linked()
    End Function

    Public Function FK_ReadAllUserID(ByVal handle As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        entries = dev.Enrollments() : entryAt = 0
        Return Done
    End Function

    ''' <summary>The next enrolment of the list that FK_ReadAllUserID read.</summary>
    Public Function FK_GetAllUserID_StringID(ByVal handle As Integer, ByRef enrollNumber As String, ByRef backupNumber As Integer, ByRef privilege As Integer, ByRef enable As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        If entries Is Nothing OrElse entryAt >= entries.Count Then Return ListEnd
        Dim e As DeviceTemplate = entries(entryAt)
        entryAt += 1
        enrollNumber = e.Enroll : backupNumber = e.Index : privilege = dev.FindUser(e.Enroll).Privilege
        enable = If(dev.FindUser(e.Enroll).Enabled, 1, 0)
        Return Done
    End Function

    Public Function FK_GetAllUserID(ByVal handle As Integer, ByRef enrollNumber As Integer, ByRef backupNumber As Integer, ByRef privilege As Integer, ByRef enable As Integer) As Integer
        Dim enroll As String = Nothing
        Dim r As Integer = FK_GetAllUserID_StringID(handle, enroll, backupNumber, privilege, enable)
        If r = Done Then enrollNumber = Val(enroll)
        Return r
    End Function

    Public Function FK_GetEnrollData_StringID(ByVal handle As Integer, ByVal enrollNumber As String, ByVal backupNumber As Integer, ByRef privilege As Integer, ByRef data() As Byte, ByRef password As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        Dim text As String = dev.GetEnrollment(enrollNumber, backupNumber)
        If text Is Nothing Then Return NotCarriedOut
        privilege = dev.FindUser(enrollNumber).Privilege
        Array.Clear(data, 0, data.Length)
        If backupNumber = DeviceFile.PasswordIndex OrElse backupNumber = DeviceFile.CardIndex Then
            password = Val(text)
            BitConverter.GetBytes(password).CopyTo(data, 0)
        Else
            DeviceFile.Unpack(text, data)
        End If
        Return Done
    End Function

    Public Function FK_GetEnrollData(ByVal handle As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByRef privilege As Integer, ByRef data() As Byte, ByRef password As Integer) As Integer
        Return FK_GetEnrollData_StringID(handle, CStr(enrollNumber), backupNumber, privilege, data, password)
    End Function

    Public Function FK_PutEnrollData_StringID(ByVal handle As Integer, ByVal enrollNumber As String, ByVal backupNumber As Integer, ByVal privilege As Integer, ByVal data() As Byte, ByVal password As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        Dim text As String
        If backupNumber = DeviceFile.PasswordIndex OrElse backupNumber = DeviceFile.CardIndex Then
            Dim value As Integer = BitConverter.ToInt32(data, 0)
            text = If(value = 0, "", CStr(value))
        Else
            Dim t(If(backupNumber < 10, 1680, data.Length) - 1) As Byte
            Array.Copy(data, t, t.Length)
            text = DeviceFile.Pack(t)
        End If
        dev.SetEnrollment(enrollNumber, backupNumber, privilege, text)
        Return Done
    End Function

    Public Function FK_PutEnrollData(ByVal handle As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer, ByVal data() As Byte, ByVal password As Integer) As Integer
        Return FK_PutEnrollData_StringID(handle, CStr(enrollNumber), backupNumber, privilege, data, password)
    End Function

    ''' <summary>Stores the enrolments that FK_PutEnrollData gave.</summary>
    Public Function FK_SaveEnrollData(ByVal handle As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        Return Saved()
    End Function

    Public Function FK_DeleteEnrollData(ByVal handle As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        If Not dev.DeleteEnrollment(CStr(enrollNumber), backupNumber) Then Return NotCarriedOut
        Return Saved()
    End Function

    Public Function FK_GetUserName(ByVal handle As Integer, ByVal enrollNumber As Integer, ByRef name As String) As Integer
        If dev Is Nothing Then Return NoLink
        Dim u As DeviceUser = dev.FindUser(CStr(enrollNumber))
        If u Is Nothing Then Return NotCarriedOut
        name = u.Name
        Return Done
    End Function

    Public Function FK_SetUserName(ByVal handle As Integer, ByVal enrollNumber As Integer, ByVal name As String) As Integer
        Return ChangeUser(enrollNumber, Sub(u) u.Name = name)
    End Function

    Public Function FK_ModifyPrivilege(ByVal handle As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer) As Integer
        Return ChangeUser(enrollNumber, Sub(u) u.Privilege = privilege)
    End Function

    Private Function ChangeUser(ByVal enrollNumber As Integer, ByVal change As Action(Of DeviceUser)) As Integer
        If dev Is Nothing Then Return NoLink
        Dim u As DeviceUser = dev.FindUser(CStr(enrollNumber))
        If u Is Nothing Then Return NotCarriedOut
        change(u)
        Return Saved()
    End Function

    Public Function FK_EmptyGeneralLogData(ByVal handle As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Punches.Clear()
        Return Saved()
    End Function

    Public Function FK_EmptyEnrollData(ByVal handle As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Users.Clear() : dev.Templates.Clear()
        Return Saved()
    End Function

    Public Function FK_ClearKeeperData(ByVal handle As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        dev.Users.Clear() : dev.Templates.Clear() : dev.Punches.Clear()
        Return Saved()
    End Function

    ''' <summary>Reads the punches not read before (readMark 1), or all of them.</summary>
    Public Function FK_LoadGeneralLogData(ByVal handle As Integer, ByVal readMark As Integer) As Integer
        If dev Is Nothing Then Return NoLink
        log = dev.ReadLog(readMark = 1) : logAt = 0
        Return Done
    End Function

    Public Function FK_GetGeneralLogData(ByVal handle As Integer, ByRef enrollNumber As Integer, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef time As Date) As Integer
        If dev Is Nothing Then Return NoLink
        If log Is Nothing OrElse logAt >= log.Count Then Return ListEnd
        Dim p As DevicePunch = log(logAt)
        logAt += 1
        enrollNumber = Val(p.Enroll) : verifyMode = p.Verify : inOutMode = p.InOut : time = p.Time
        Return Done
    End Function
End Module
