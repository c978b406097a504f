' The program's wrapper of the SBXPC terminal library (SBXPCDLL.dll, native, Windows only), which
' ModDev imports as talleNex.sbxpc.SBXPCDLL. The native library can't be had, so each function does
' its work on a stand-in terminal of the device file (stubs/DeviceFile): ConnectTcpip finds the
' terminal by address and port, ConnectSerial by machine number, ConnectP2p by the serial number
' given as its id; one that the file doesn't hold refuses, and GetLastError then gives 1
' (ERR_COMPORT_ERROR). Enrolments are numbered as DeviceFile.Enrollments says; a template travels
' as the integers that the pinned buffer at the given address holds (6917 for the face, 17,
' else 354). The stand-in keeps no photos, so GetUserPhotoData is not carried out.
Imports System.Runtime.InteropServices

Namespace sbxpc
    ''' <summary>The error codes of GetLastError, as frmBackUpFingre.ErrorPrint names them.</summary>
    Public Enum IFP_ERROR_TYPE
        ''' <summary>
        ''' Members take values from 0 upward in this order, so SUCCESS is 0, ERR_COMPORT_ERROR 1,
        ''' ERR_NON_CARRYOUT 5 and ERR_LOG_END 6; inserting or reordering a member changes every
        ''' code that GetLastError reports.
        ''' </summary>
        SUCCESS
        ERR_COMPORT_ERROR
        ERR_WRITE_FAIL
        ERR_READ_FAIL
        ERR_INVALID_PARAM
        ERR_NON_CARRYOUT
        ERR_LOG_END
        ERR_MEMORY
        ERR_MULTIUSER
    End Enum

    Public Class SBXPCDLL
        ''' <summary>
        ''' Integer copies of the three error codes used below: ComPortError is 1, NotCarriedOut is
        ''' 5 and LogEnd is 6.
        ''' </summary>
        Private Const ComPortError As Integer = IFP_ERROR_TYPE.ERR_COMPORT_ERROR, NotCarriedOut As Integer = IFP_ERROR_TYPE.ERR_NON_CARRYOUT, LogEnd As Integer = IFP_ERROR_TYPE.ERR_LOG_END
        ''' <summary>
        ''' Maps each machine number, or a ConnectP2p handle, to its terminal; every call after
        ''' connecting finds its terminal here through Dev, and one key holds at most one link.
        ''' </summary>
        Private Shared ReadOnly Links As New Dictionary(Of Integer, DeviceFile)
        ''' <summary>
        ''' A single error value shared by all links: any call that passes through Dev resets it to
        ''' 0, so read it straight after the call that failed.
        ''' </summary>
        Private Shared lastError As Integer
        ''' <summary>
        ''' Cursor over the enrolment list: ReadAllUserID fills it and GetAllUserID walks it. It is
        ''' shared by all machines, so reading another machine's list restarts the walk.
        ''' </summary>
        Private Shared entries As List(Of DeviceTemplate), entryAt As Integer
        ''' <summary>
        ''' Cursor over the punch list, filled by ReadLog and walked by GetAllGLogData in the same
        ''' way as the enrolment cursor.
        ''' </summary>
        Private Shared log As List(Of DevicePunch), logAt As Integer

        ''' <summary>
        ''' Changes no state, so it can be called at any point.
        ''' </summary>
        Public Shared Sub DotNET()
        End Sub

        Public Shared Sub _DisableTranseiveCallback()
        End Sub

        ''' <summary>
        ''' Only the address and port choose the terminal; the password is not checked, and the link
        ''' is kept under machineNumber.
        ''' </summary>
        Public Shared Function ConnectTcpip(ByVal machineNumber As Integer, ByVal ipAddress As String, ByVal port As Integer, ByVal password As Integer) As Boolean
            Return Attach(machineNumber, DeviceFile.FindNet(ipAddress, port))
        End Function

        ''' <summary>
        ''' port and baudRate are not used: the terminal is chosen by machineNumber alone.
        ''' </summary>
        Public Shared Function ConnectSerial(ByVal machineNumber As Integer, ByVal port As Integer, ByVal baudRate As Integer) As Boolean
            Return Attach(machineNumber, DeviceFile.FindNumber(machineNumber))
        End Function

        ''' <summary>Returns the handle of the link, above 5, or 0 with the error code.</summary>
        Public Shared Function ConnectP2p(ByVal deviceId As String, ByVal ipAddress As String, ByVal port As Integer, ByVal password As Integer, ByRef errorCode As Integer) As Integer
            ' The id is trimmed before it is compared, so " ABC " matches a terminal whose serial
            ' is "ABC"; if serials repeat, the first terminal loaded wins.
            Dim d As DeviceFile = DeviceFile.LoadAll().FirstOrDefault(Function(x) x.Serial = Trim(deviceId))
            ' The handle is 100 plus the terminal's number, so terminal 3 gives handle 103; later
            ' calls pass this handle as their machine number.
            Dim handle As Integer = 100 + If(d Is Nothing, 0, d.Number)
            Attach(handle, d)
            ' Attach has just set lastError, so errorCode is 0 when the terminal was found and 1
            ' when it was not.
            errorCode = lastError
            Return If(d Is Nothing, 0, handle)
        End Function

        ''' <summary>
        ''' The remove comes before the add, so connecting again under a number already linked
        ''' replaces that link instead of making Dictionary.Add throw on a duplicate key, and a
        ''' failed connect leaves the number unlinked.
        ''' </summary>
        Private Shared Function Attach(ByVal machineNumber As Integer, ByVal d As DeviceFile) As Boolean
            Links.Remove(machineNumber)
            If d IsNot Nothing Then Links.Add(machineNumber, d)
            lastError = If(d Is Nothing, ComPortError, 0)
            Return d IsNot Nothing
        End Function

        Public Shared Sub Disconnect(ByVal machineNumber As Integer)
            Links.Remove(machineNumber)
        End Sub

        Public Shared Sub DisconnectAll()
            Links.Clear()
        End Sub

        ''' <summary>The terminal linked under this number, or Nothing with the error set.</summary>
        Private Shared Function Dev(ByVal machineNumber As Integer) As DeviceFile
            Dim d As DeviceFile = Nothing
            ' When the number is absent, TryGetValue leaves d as Nothing; when it is present, the
            ' earlier error is cleared to 0.
            lastError = If(Links.TryGetValue(machineNumber, d), 0, ComPortError)
            Return d
        End Function

        ''' <summary>
        ''' Used where the terminal is linked but the operation can't be done; it returns False so
        ''' callers can write Return Fail(code).
        ''' </summary>
        Private Shared Function Fail(ByVal code As Integer) As Boolean
            lastError = code
            Return False
        End Function

        ''' <summary>
        ''' machineNumber is ignored; the code comes from whichever call ran last.
        ''' </summary>
        Public Shared Sub GetLastError(ByVal machineNumber As Integer, ByRef errorCode As Integer)
            errorCode = lastError
        End Sub

        ''' <summary>
        ''' flag is ignored: the call succeeds exactly when the number is linked.
        ''' </summary>
        Public Shared Function EnableDevice(ByVal machineNumber As Integer, ByVal flag As Integer) As Boolean
            Return Dev(machineNumber) IsNot Nothing
        End Function

        Public Shared Function GetSerialNumber(ByVal machineNumber As Integer, ByRef serialNumber As String) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            serialNumber = d.Serial
            Return True
        End Function

        ''' <summary>Item 2 is the machine number; the stand-in keeps no other settings (0).</summary>
        Public Shared Function GetDeviceInfo(ByVal machineNumber As Integer, ByVal info As Integer, ByRef value As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Only item 2 is answered; a terminal numbered 7 gives 7, and any other item gives 0.
            value = If(info = 2, d.Number, 0)
            Return True
        End Function

        ''' <summary>1 managers, 2 users, 3 fingerprints, 4 passwords, 5 admin logs, 6 punches, 7 cards, 9 faces.</summary>
        Public Shared Function GetDeviceStatus(ByVal machineNumber As Integer, ByVal status As Integer, ByRef value As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            ' A status outside 1 to 9 returns False, and lastError keeps the 0 that Dev set.
            If d Is Nothing OrElse status < 1 OrElse status > 9 Then Return False
            ' Split gives ten names, with an empty one at index 0, so status indexes it directly:
            ' 3 gives "fingers" and 6 gives "punches", while 5 and 8 pass an empty name to Count.
            value = d.Count(Split(",managers,users,fingers,passwords,,punches,cards,,faces", ",")(status))
            Return True
        End Function

        Public Shared Function GetDeviceTime(ByVal machineNumber As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer, ByRef dayOfWeek As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' The clock is read once, so all seven fields describe the same moment; DayOfWeek
            ' converts with Sunday as 0.
            Dim c As Date = d.Clock
            year = c.Year : month = c.Month : day = c.Day : hour = c.Hour : minute = c.Minute : second = c.Second : dayOfWeek = c.DayOfWeek
            Return True
        End Function

        ''' <summary>Sets the terminal's clock to this computer's.</summary>
        Public Shared Function SetDeviceTime(ByVal machineNumber As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Each setter saves right after its change, so the device file holds the new value
            ' before the call returns.
            d.Clock = Date.Now
            d.Save()
            Return True
        End Function

        ''' <summary>The company name is the text that the terminal's display shows.</summary>
        Public Shared Function SetCompanyName1(ByVal machineNumber As Integer, ByVal flag As Integer, ByVal name As String) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            d.Message = name
            d.Save()
            Return True
        End Function

        Public Shared Function GetCompanyName1(ByVal machineNumber As Integer, ByRef name As String) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            name = d.Message
            Return True
        End Function

        Public Shared Function GetUserName1(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByRef name As String) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Users are looked up by text, so the number is converted first; a missing user gives
            ' code 5, which tells it apart from code 1 for a number that isn't linked.
            Dim u As DeviceUser = d.FindUser(CStr(enrollNumber))
            If u Is Nothing Then Return Fail(NotCarriedOut)
            name = u.Name
            Return True
        End Function

        Public Shared Function SetUserName1(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal name As String) As Boolean
            Return ChangeUser(machineNumber, enrollNumber, Sub(u) u.Name = name)
        End Function

        Public Shared Function ModifyPrivilege(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer) As Boolean
            ' enrollMachine and backupNumber are ignored; only the privilege changes.
            Return ChangeUser(machineNumber, enrollNumber, Sub(u) u.Privilege = privilege)
        End Function

        ''' <summary>
        ''' Shared by the user setters: the change runs and the file is saved only when both the
        ''' link and the user are found.
        ''' </summary>
        Private Shared Function ChangeUser(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal change As Action(Of DeviceUser)) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            Dim u As DeviceUser = d.FindUser(CStr(enrollNumber))
            If u Is Nothing Then Return Fail(NotCarriedOut)
            change(u)
            d.Save()
            Return True
        End Function

        Public Shared Function ReadAllUserID(ByVal machineNumber As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Takes a fresh list and rewinds the cursor; GetAllUserID fails with code 6 until this
            ' has run.
            entries = d.Enrollments() : entryAt = 0
            Return True
        End Function

        ''' <summary>The next enrolment of the list that ReadAllUserID read; False at its end.</summary>
        Public Shared Function GetAllUserID(ByVal machineNumber As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef backupNumber As Integer, ByRef privilege As Integer, ByRef enable As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Having no list yet and having passed its end both give code 6, which callers treat
            ' as the end of their loop.
            If entries Is Nothing OrElse entryAt >= entries.Count Then Return Fail(LogEnd)
            Dim e As DeviceTemplate = entries(entryAt)
            entryAt += 1
            ' Val reads the leading digits of the enrolment text, so "0042" gives 42;
            ' enrollMachine reports the machine number that was asked for.
            enrollNumber = Val(e.Enroll) : enrollMachine = machineNumber : backupNumber = e.Index
            ' The privilege comes from the user record, not from the enrolment, and enable is
            ' always 1.
            privilege = d.FindUser(e.Enroll).Privilege : enable = 1
            Return True
        End Function

        Private Shared Function TemplateSize(ByVal backupNumber As Integer) As Integer
            ' The size is the integer count times 4 bytes: index 17 gives 27668 bytes, and any
            ' other index gives 1416 bytes. The buffer at the address must hold at least this many
            ' bytes.
            Return If(backupNumber = 17, 6917, 354) * 4
        End Function

        ''' <summary>
        ''' Reads one enrolment: a password (10) or card (11) into password, a template into the
        ''' buffer at dataAddress.
        ''' </summary>
        Public Shared Function GetEnrollData1(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByRef privilege As Integer, ByVal dataAddress As IntPtr, ByRef password As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Nothing means there is no such enrolment, which is reported as code 5.
            Dim text As String = d.GetEnrollment(CStr(enrollNumber), backupNumber)
            If text Is Nothing Then Return Fail(NotCarriedOut)
            privilege = d.FindUser(CStr(enrollNumber)).Privilege
            If backupNumber = DeviceFile.PasswordIndex OrElse backupNumber = DeviceFile.CardIndex Then
                ' For a password or card, the number travels in password and the buffer is not
                ' touched.
                password = Val(text)
            Else
                ' A VB array bound is the highest index, so subtracting 1 gives exactly
                ' TemplateSize bytes.
                Dim data(TemplateSize(backupNumber) - 1) As Byte
                DeviceFile.Unpack(text, data)
                ' Writes the full length into unmanaged memory, so the caller's buffer must be
                ' pinned and large enough.
                Marshal.Copy(data, 0, dataAddress, data.Length)
            End If
            Return True
        End Function

        Public Shared Function SetEnrollData1(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer, ByVal dataAddress As IntPtr, ByVal password As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' A password of 0 is stored as empty text; for a template, this text is replaced by
            ' the packed bytes below.
            Dim text As String = If(password = 0, "", CStr(password))
            If backupNumber <> DeviceFile.PasswordIndex AndAlso backupNumber <> DeviceFile.CardIndex Then
                Dim data(TemplateSize(backupNumber) - 1) As Byte
                ' Reads exactly TemplateSize bytes from the caller's buffer, whatever the template
                ' itself holds.
                Marshal.Copy(dataAddress, data, 0, data.Length)
                text = DeviceFile.Pack(data)
            End If
            ' The privilege passed in is stored along with the enrolment.
            d.SetEnrollment(CStr(enrollNumber), backupNumber, privilege, text)
            d.Save()
            Return True
        End Function

        Public Shared Function DeleteEnrollData(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' When nothing matches, the call gives code 5 and the file is not saved.
            If Not d.DeleteEnrollment(CStr(enrollNumber), backupNumber) Then Return Fail(NotCarriedOut)
            d.Save()
            Return True
        End Function

        Public Shared Function EmptyGeneralLogData(ByVal machineNumber As Integer) As Boolean
            Return Clear(machineNumber, False, True)
        End Function

        Public Shared Function EmptyEnrollData(ByVal machineNumber As Integer) As Boolean
            Return Clear(machineNumber, True, False)
        End Function

        Public Shared Function ClearKeeperData(ByVal machineNumber As Integer) As Boolean
            Return Clear(machineNumber, True, True)
        End Function

        Private Shared Function Clear(ByVal machineNumber As Integer, ByVal users As Boolean, ByVal punches As Boolean) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Users and templates are cleared together, so an enrolment cleared never leaves a
            ' template behind.
            If users Then d.Users.Clear() : d.Templates.Clear()
            If punches Then d.Punches.Clear()
            d.Save()
            Return True
        End Function

        ''' <summary>ReadGeneralLogData reads the punches not read before, ReadAllGLogData all.</summary>
        Public Shared Function ReadGeneralLogData(ByVal machineNumber As Integer, ByVal readMark As Integer) As Boolean
            ' readMark is not used; whether punches count as read is decided inside
            ' DeviceFile.ReadLog.
            Return ReadLog(machineNumber, True)
        End Function

        Public Shared Function ReadAllGLogData(ByVal machineNumber As Integer) As Boolean
            Return ReadLog(machineNumber, False)
        End Function

        Private Shared Function ReadLog(ByVal machineNumber As Integer, ByVal onlyNew As Boolean) As Boolean
            Dim d As DeviceFile = Dev(machineNumber)
            If d Is Nothing Then Return False
            ' Takes a fresh list of punches and rewinds the cursor to its first punch.
            log = d.ReadLog(onlyNew) : logAt = 0
            Return True
        End Function

        Public Shared Function GetGeneralLogData(ByVal machineNumber As Integer, ByRef terminal As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef verifyMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            ' Both readers walk the same shared cursor, so calls to the two functions can be
            ' mixed.
            Return GetAllGLogData(machineNumber, terminal, enrollNumber, enrollMachine, verifyMode, year, month, day, hour, minute, second)
        End Function

        ''' <summary>The next punch of the log read last; False at its end.</summary>
        Public Shared Function GetAllGLogData(ByVal machineNumber As Integer, ByRef terminal As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef verifyMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            ' The number must be linked, but the punches come from the list read last, which may
            ' belong to another machine.
            If Dev(machineNumber) Is Nothing Then Return False
            If log Is Nothing OrElse logAt >= log.Count Then Return Fail(LogEnd)
            Dim p As DevicePunch = log(logAt)
            logAt += 1
            ' terminal and enrollMachine both report the machine number that was asked for; the
            ' enrolment number is read with Val, as for users.
            terminal = machineNumber : enrollNumber = Val(p.Enroll) : enrollMachine = machineNumber : verifyMode = p.Verify
            year = p.Time.Year : month = p.Time.Month : day = p.Time.Day : hour = p.Time.Hour : minute = p.Time.Minute : second = p.Time.Second
            Return True
        End Function

        ' The XML requests: each field is a <tag>value</tag> element of the command text.
        Public Shared Function XML_AddString(ByRef command As String, ByVal tag As String, ByVal value As String) As Boolean
            ' Appends to the existing text: tag "Cmd" with value "X" adds "<Cmd>X</Cmd>".
            command &= "<" & tag & ">" & value & "</" & tag & ">"
            Return True
        End Function

        Public Shared Function XML_AddInt(ByRef command As String, ByVal tag As String, ByVal value As Integer) As Boolean
            Return XML_AddString(command, tag, CStr(value))
        End Function

        ''' <summary>
        ''' Formats its value the same way as XML_AddInt.
        ''' </summary>
        Public Shared Function XML_AddLong(ByRef command As String, ByVal tag As String, ByVal value As Integer) As Boolean
            Return XML_AddString(command, tag, CStr(value))
        End Function

        ''' <summary>Carries out the request of the command; the stand-in has none that it can.</summary>
        Public Shared Function GeneralOperationXML(ByVal machineNumber As Integer, ByRef command As String) As Boolean
            If Dev(machineNumber) Is Nothing Then Return False
            ' A linked terminal still fails with code 5; an unlinked one fails with code 1 from
            ' Dev.
            Return Fail(NotCarriedOut)
        End Function

        ''' <summary>No request succeeds on the stand-in, so no reply holds the field.</summary>
        Public Shared Function XML_ParseBinaryLong(ByVal command As String, ByVal tag As String, ByVal address As IntPtr, ByVal size As Integer) As Boolean
            ' Returns False without reading its arguments or writing to the address.
            Return False
        End Function
    End Class
End Namespace
