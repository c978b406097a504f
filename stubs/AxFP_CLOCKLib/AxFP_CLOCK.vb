' Stand-in for AxFP_CLOCKLib.AxFP_CLOCK, the ActiveX control (Windows only) through which mRealTime
' talks to RealTime fingerprint clocks; the RealTimeOcx form hosts it. A plain control with the
' members that the program calls, working on a stand-in clock of the device file
' (stubs/DeviceFile): OpenCommPort finds the clock by the address that SetIPAddress gave, or else by
' machine number. One that the file doesn't hold refuses, and GetLastError then gives 1 (no link);
' a missing user or enrolment gives 5 (not carried out), the end of a list 6. Enrolments are
' numbered as DeviceFile.Enrollments says; templates travel as arrays of integers or bytes, wrapped
' or not in a VariantWrapper.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace AxFP_CLOCKLib
    Public Class AxFP_CLOCK
        Inherits Control
        Implements ISupportInitialize

        Private Const NoLink As Integer = 1, NotFound As Integer = 5, ListEnd As Integer = 6
        Private ip As String, port As Integer
        Private dev As DeviceFile, lastError As Integer
        Private entries As List(Of DeviceTemplate), entryAt As Integer
        Private log As List(Of DevicePunch), logAt As Integer

        ''' <summary>
        ''' This stub only keeps OcxState. On the real control, an AxHost wrapper, OcxState carries
        ''' the ActiveX control's saved state into it.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property IsUSB As Boolean
        Public Property CommPort As Integer
        Public Property Baudrate As Integer
        Public Property ReadMark As Boolean

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub. On AxHost, these ISupportInitialize calls
        ''' take part in setting up the ActiveX control.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Function SetIPAddress(ByVal ipAddress As String, ByVal portNumber As Integer, ByVal password As Integer) As Boolean
            ip = ipAddress : port = portNumber
            Return True
        End Function

        Public Function OpenCommPort(ByVal machineNumber As Integer) As Boolean
            dev = If(ip Is Nothing, DeviceFile.FindNumber(machineNumber), DeviceFile.FindNet(ip, port))
            entries = Nothing : log = Nothing
            Return Ready()
        End Function

        Public Sub CloseCommPort()
            dev = Nothing
        End Sub

        Private Function Ready() As Boolean
            lastError = If(dev Is Nothing, NoLink, 0)
            Return dev IsNot Nothing
        End Function

        Private Function Fail(ByVal code As Integer) As Boolean
            lastError = code
            Return False
        End Function

        Private Function Saved() As Boolean
            dev.Save()
            Return True
        End Function

        Public Sub GetLastError(ByRef errorCode As Integer)
            errorCode = lastError
        End Sub

        Public Function EnableDevice(ByVal machineNumber As Integer, ByVal enable As Integer) As Boolean
            Return Ready()
        End Function

        ''' <summary>Item 2 is the machine number; the stand-in keeps no other settings (0).</summary>
        Public Function GetDeviceInfo(ByVal machineNumber As Integer, ByVal info As Integer, ByRef value As Integer) As Boolean
            If Not Ready() Then Return False
            value = If(info = 2, dev.Number, 0)
            Return True
        End Function

        ''' <summary>1 managers, 2 users, 3 fingerprints, 4 passwords, 5 admin logs, 6 punches.</summary>
        Public Function GetDeviceStatus(ByVal machineNumber As Integer, ByVal status As Integer, ByRef value As Integer) As Boolean
            If Not Ready() OrElse status < 1 OrElse status > 6 Then Return False
            value = dev.Count(Split(",managers,users,fingers,passwords,,punches", ",")(status))
            Return True
        End Function

        Public Function GetSerialNumber(ByVal machineNumber As Integer, ByRef serialNumber As String) As Boolean
            If Not Ready() Then Return False
            serialNumber = dev.Serial
            Return True
        End Function

        Public Function GetDeviceTime(ByVal machineNumber As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            If Not Ready() Then Return False
            Dim c As Date = dev.Clock
            year = c.Year : month = c.Month : day = c.Day : hour = c.Hour : minute = c.Minute : second = c.Second
            Return True
        End Function

        ''' <summary>Sets the clock to this computer's time.</summary>
        Public Function SetDeviceTime(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            dev.Clock = Date.Now
            Return Saved()
        End Function

        ''' <summary>The company name is the text that the clock's display shows.</summary>
        Public Function SetCompanyName(ByVal machineNumber As Integer, ByVal flag As Integer, ByRef name As Object) As Boolean
            If Not Ready() Then Return False
            dev.Message = CStr(Unwrap(name))
            Return Saved()
        End Function

        Public Function GetCompanyName(ByVal machineNumber As Integer, ByRef name As Object) As Boolean
            If Not Ready() Then Return False
            name = dev.Message
            Return True
        End Function

        Private Shared Function Unwrap(ByVal value As Object) As Object
            Dim w As VariantWrapper = TryCast(value, VariantWrapper)
            Return If(w Is Nothing, value, w.WrappedObject)
        End Function

        Public Function ReadAllUserID(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            entries = dev.Enrollments() : entryAt = 0
            Return True
        End Function

        ''' <summary>The next enrolment of the list that ReadAllUserID read; False at its end.</summary>
        Public Function GetAllUserID(ByVal machineNumber As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef backupNumber As Integer, ByRef privilege As Integer, ByRef enable As Integer) As Boolean
            If Not Ready() OrElse entries Is Nothing OrElse entryAt >= entries.Count Then Return Fail(ListEnd)
            Dim e As DeviceTemplate = entries(entryAt)
            entryAt += 1
            enrollNumber = Val(e.Enroll) : enrollMachine = dev.Number : backupNumber = e.Index
            privilege = dev.FindUser(e.Enroll).Privilege : enable = 1
            Return True
        End Function

        ''' <summary>
        ''' Reads one enrolment: a password (10) or card (11) into password, a template into the
        ''' array that data holds.
        ''' </summary>
        Public Function GetEnrollData(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer, ByRef privilege As Integer, ByRef data As Object, ByRef password As Integer) As Boolean
            If Not Ready() Then Return False
            Dim text As String = dev.GetEnrollment(CStr(enrollNumber), backupNumber)
            If text Is Nothing Then Return Fail(NotFound)
            privilege = dev.FindUser(CStr(enrollNumber)).Privilege
            If backupNumber = DeviceFile.PasswordIndex OrElse backupNumber = DeviceFile.CardIndex Then
                password = Val(text)
            ElseIf TypeOf Unwrap(data) Is Array Then
                data = Unwrap(data)
                DeviceFile.Unpack(text, data)
            End If
            Return True
        End Function

        Public Function SetEnrollData(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer, ByRef data As Object, ByVal password As Integer) As Boolean
            If Not Ready() Then Return False
            Dim text As String
            If backupNumber = DeviceFile.PasswordIndex OrElse backupNumber = DeviceFile.CardIndex Then
                text = If(password = 0, "", CStr(password))
            Else
                text = DeviceFile.Pack(Unwrap(data))
            End If
            dev.SetEnrollment(CStr(enrollNumber), backupNumber, privilege, text)
            Return Saved()
        End Function

        Public Function DeleteEnrollData(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer) As Boolean
            If Not Ready() Then Return False
            If Not dev.DeleteEnrollment(CStr(enrollNumber), backupNumber) Then Return Fail(NotFound)
            Return Saved()
        End Function

        Public Function ModifyPrivilege(ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByVal backupNumber As Integer, ByVal privilege As Integer) As Boolean
            If Not Ready() Then Return False
            Dim u As DeviceUser = dev.FindUser(CStr(enrollNumber))
            If u Is Nothing Then Return Fail(NotFound)
            u.Privilege = privilege
            Return Saved()
        End Function

        Public Function GetUserName(ByVal kind As Integer, ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByRef name As Object) As Boolean
            If Not Ready() Then Return False
            Dim u As DeviceUser = dev.FindUser(CStr(enrollNumber))
            If u Is Nothing Then Return Fail(NotFound)
            name = u.Name
            Return True
        End Function

        Public Function SetUserName(ByVal kind As Integer, ByVal machineNumber As Integer, ByVal enrollNumber As Integer, ByVal enrollMachine As Integer, ByRef name As Object) As Boolean
            If Not Ready() Then Return False
            Dim u As DeviceUser = dev.FindUser(CStr(enrollNumber))
            If u Is Nothing Then Return Fail(NotFound)
            u.Name = CStr(Unwrap(name))
            Return Saved()
        End Function

        Public Function EmptyGeneralLogData(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            dev.Punches.Clear()
            Return Saved()
        End Function

        Public Function EmptyEnrollData(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            dev.Users.Clear() : dev.Templates.Clear()
            Return Saved()
        End Function

        Public Function ClearKeeperData(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            dev.Users.Clear() : dev.Templates.Clear() : dev.Punches.Clear()
            Return Saved()
        End Function

        ''' <summary>ReadGeneralLogData reads the punches not read before, ReadAllGLogData all.</summary>
        Public Function ReadGeneralLogData(ByVal machineNumber As Integer) As Boolean
            Return ReadLog(True)
        End Function

        Public Function ReadAllGLogData(ByVal machineNumber As Integer) As Boolean
            Return ReadLog(False)
        End Function

        Private Function ReadLog(ByVal onlyNew As Boolean) As Boolean
            If Not Ready() Then Return False
            log = dev.ReadLog(onlyNew) : logAt = 0
            Return True
        End Function

        Public Function GetGeneralLogData(ByVal machineNumber As Integer, ByRef terminal As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef verifyMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer) As Boolean
            Return GetAllGLogData(machineNumber, terminal, enrollNumber, enrollMachine, verifyMode, year, month, day, hour, minute)
        End Function

        ''' <summary>The next punch of the log read last; False at its end.</summary>
        Public Function GetAllGLogData(ByVal machineNumber As Integer, ByRef terminal As Integer, ByRef enrollNumber As Integer, ByRef enrollMachine As Integer, ByRef verifyMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer) As Boolean
            If Not Ready() OrElse log Is Nothing OrElse logAt >= log.Count Then Return Fail(ListEnd)
            Dim p As DevicePunch = log(logAt)
            logAt += 1
            terminal = dev.Number : enrollNumber = Val(p.Enroll) : enrollMachine = dev.Number : verifyMode = p.Verify
            year = p.Time.Year : month = p.Time.Month : day = p.Time.Day : hour = p.Time.Hour : minute = p.Time.Minute
            Return True
        End Function
    End Class
End Namespace
