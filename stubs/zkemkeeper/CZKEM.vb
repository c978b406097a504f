' Stand-in for zkemkeeper, the ZKTeco terminal SDK (a COM library for Windows, used by mZKteco and the
' device forms as axCZKEM1): the CZKEMClass members that the program calls, working on a stand-in
' terminal of the device file (stubs/DeviceFile). Connect_Net finds the terminal by address and port,
' Connect_Com by machine number; one that the file doesn't hold refuses, and GetLastError then gives
' -1, the SDK's "not connected". The machine-number argument of the other calls names the connected
' terminal, as on a network link.
Namespace zkemkeeper
    Public Class CZKEMClass
        Private Const NotConnected As Integer = -1, NotFound As Integer = 0, Ok As Integer = 1
        Private dev As DeviceFile
        Private lastError As Integer = Ok
        Private users As List(Of DeviceUser), userAt As Integer
        Private log As List(Of DevicePunch), logAt As Integer
        ' The card of the user read last, or the one staged for the next SSR_SetUserInfo.
        Private card As String = ""
        Private Shared ReadOnly Options As New Dictionary(Of String, String) From {{"~PIN2Width", "9"}, {"~IsABCPinEnable", "0"}, {"~T9FunOn", "0"}}

        Public Function SetCommPassword(ByVal commKey As Integer) As Boolean
            Return True
        End Function

        Public Function Connect_Net(ByVal ipAddress As String, ByVal port As Integer) As Boolean
            Return Attach(DeviceFile.FindNet(ipAddress, port))
        End Function

        Public Function Connect_Com(ByVal port As Integer, ByVal machineNumber As Integer, ByVal baudRate As Integer) As Boolean
            Return Attach(DeviceFile.FindNumber(machineNumber))
        End Function

        Private Function Attach(ByVal d As DeviceFile) As Boolean
            dev = d : users = Nothing : log = Nothing
            lastError = If(d Is Nothing, NotConnected, Ok)
            Return d IsNot Nothing
        End Function

        Public Sub Disconnect()
            dev = Nothing
        End Sub

        ''' <summary>True while a terminal is connected; else the error says so.</summary>
        Private Function Ready() As Boolean
            lastError = If(dev Is Nothing, NotConnected, Ok)
            Return dev IsNot Nothing
        End Function

        ''' <summary>Saves the terminal after a change.</summary>
        Private Function Saved() As Boolean
            dev.Save()
            Return True
        End Function

        Public Function GetLastError(ByRef errorCode As Integer) As Boolean
            errorCode = lastError
            Return True
        End Function

        Public Function EnableDevice(ByVal machineNumber As Integer, ByVal enabled As Boolean) As Boolean
            Return Ready()
        End Function

        Public Function RefreshData(ByVal machineNumber As Integer) As Boolean
            Return Ready()
        End Function

        Public Function GetSerialNumber(ByVal machineNumber As Integer, ByRef serialNumber As String) As Boolean
            If Not Ready() Then Return False
            serialNumber = dev.Serial
            Return True
        End Function

        Public Function GetSysOption(ByVal machineNumber As Integer, ByVal optionName As String, ByRef value As String) As Boolean
            If Not Ready() OrElse Not Options.ContainsKey(optionName) Then Return False
            value = Options(optionName)
            Return True
        End Function

        ''' <summary>The stand-in keeps no device parameters.</summary>
        Public Function GetDeviceInfo(ByVal machineNumber As Integer, ByVal info As Integer, ByRef value As Integer) As Boolean
            Return False
        End Function

        ''' <summary>1 managers, 2 users, 3 fingerprints, 4 passwords, 5 admin logs, 6 punches, 21 faces.</summary>
        Public Function GetDeviceStatus(ByVal machineNumber As Integer, ByVal status As Integer, ByRef value As Integer) As Boolean
            If Not Ready() Then Return False
            If status = 21 Then
                value = dev.Count("faces")
            ElseIf status >= 1 AndAlso status <= 6 Then
                value = dev.Count(Split(",managers,users,fingers,passwords,,punches", ",")(status))
            Else
                Return False
            End If
            Return True
        End Function

        Public Function GetDeviceTime(ByVal machineNumber As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer) As Boolean
            If Not Ready() Then Return False
            Dim c As Date = dev.Clock
            year = c.Year : month = c.Month : day = c.Day : hour = c.Hour : minute = c.Minute : second = c.Second
            Return True
        End Function

        ''' <summary>Sets the terminal's clock to this computer's.</summary>
        Public Function SetDeviceTime(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            dev.Clock = Date.Now
            Return Saved()
        End Function

        Public Function ReadAllUserID(ByVal machineNumber As Integer) As Boolean
            If Not Ready() Then Return False
            users = dev.Users.ToList() : userAt = 0
            Return True
        End Function

        Public Function ReadAllTemplate(ByVal machineNumber As Integer) As Boolean
            Return Ready()
        End Function

        ''' <summary>The next user of the list that ReadAllUserID read; False at its end.</summary>
        Public Function SSR_GetAllUserInfo(ByVal machineNumber As Integer, ByRef enrollNumber As String, ByRef name As String, ByRef password As String, ByRef privilege As Integer, ByRef enabled As Boolean) As Boolean
            If Not Ready() OrElse users Is Nothing OrElse userAt >= users.Count Then Return False
            enrollNumber = users(userAt).Enroll
            userAt += 1
            Return SSR_GetUserInfo(machineNumber, enrollNumber, name, password, privilege, enabled)
        End Function

        Public Function SSR_GetUserInfo(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByRef name As String, ByRef password As String, ByRef privilege As Integer, ByRef enabled As Boolean) As Boolean
            If Not Ready() Then Return False
            Dim u As DeviceUser = dev.FindUser(enrollNumber)
            If u Is Nothing Then lastError = NotFound : Return False
            name = u.Name : password = u.Password : privilege = u.Privilege : enabled = u.Enabled : card = u.Card
            Return True
        End Function

        Public Function GetStrCardNumber(ByRef cardNumber As String) As Boolean
            cardNumber = card
            Return True
        End Function

        Public Function SetStrCardNumber(ByVal cardNumber As String) As Boolean
            card = cardNumber
            Return True
        End Function

        ''' <summary>Writes the user, adding him when new, with the staged card.</summary>
        Public Function SSR_SetUserInfo(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal name As String, ByVal password As String, ByVal privilege As Integer, ByVal enabled As Boolean) As Boolean
            If Not Ready() OrElse Trim(enrollNumber) = "" Then Return False
            Dim u As DeviceUser = dev.SetUser(enrollNumber)
            u.Name = name : u.Password = password : u.Privilege = privilege : u.Enabled = enabled : u.Card = card
            card = ""
            Return Saved()
        End Function

        Public Function GetUserTmpExStr(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal fingerIndex As Integer, ByRef flag As Integer, ByRef template As String, ByRef length As Integer) As Boolean
            If Not Ready() Then Return False
            Dim t As DeviceTemplate = dev.FindTemplate(enrollNumber, fingerIndex)
            If t Is Nothing Then lastError = NotFound : Return False
            flag = t.Flag : template = t.Data : length = t.Data.Length
            Return True
        End Function

        Public Function GetUserFaceStr(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal faceIndex As Integer, ByRef template As String, ByRef length As Integer) As Boolean
            Return GetUserTmpExStr(machineNumber, enrollNumber, faceIndex, 0, template, length)
        End Function

        ''' <summary>Stores a template of an enrolled user.</summary>
        Public Function SetUserTmpExStr(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal fingerIndex As Integer, ByVal flag As Integer, ByVal template As String) As Boolean
            If Not Ready() Then Return False
            If dev.FindUser(enrollNumber) Is Nothing Then lastError = NotFound : Return False
            dev.SetTemplate(enrollNumber, fingerIndex, flag, template)
            Return Saved()
        End Function

        Public Function SetUserFaceStr(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal faceIndex As Integer, ByVal template As String, ByVal length As Integer) As Boolean
            Return SetUserTmpExStr(machineNumber, enrollNumber, faceIndex, 0, template)
        End Function

        ''' <summary>Deletes template backupNumber (0-9 fingers, 50 face), 10 the password, 11 every
        ''' fingerprint, 12 the whole user.</summary>
        Public Function SSR_DeleteEnrollData(ByVal machineNumber As Integer, ByVal enrollNumber As String, ByVal backupNumber As Integer) As Boolean
            If Not Ready() Then Return False
            Dim u As DeviceUser = dev.FindUser(enrollNumber)
            Dim gone As Boolean
            If u Is Nothing Then
            ElseIf backupNumber = 12 Then
                gone = dev.DeleteUser(enrollNumber)
            ElseIf backupNumber = 10 Then
                gone = u.Password <> "" : u.Password = ""
            Else
                gone = dev.Templates.RemoveAll(Function(t) t.Enroll = u.Enroll AndAlso (t.Index = backupNumber OrElse (backupNumber = 11 AndAlso t.Index < 10))) > 0
            End If
            If Not gone Then lastError = NotFound : Return False
            Return Saved()
        End Function

        ''' <summary>Clears data kind 1 the punch log, 2 the fingerprints, 5 the users.</summary>
        Public Function ClearData(ByVal machineNumber As Integer, ByVal dataFlag As Integer) As Boolean
            If Not Ready() Then Return False
            Select Case dataFlag
                Case 1 : dev.Punches.Clear()
                Case 2 : dev.Templates.Clear()
                Case 5 : dev.Users.Clear() : dev.Templates.Clear()
                Case Else : Return False
            End Select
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

        ''' <summary>The next punch of the log read last; False at its end.</summary>
        Public Function SSR_GetGeneralLogData(ByVal machineNumber As Integer, ByRef enrollNumber As String, ByRef verifyMode As Integer, ByRef inOutMode As Integer, ByRef year As Integer, ByRef month As Integer, ByRef day As Integer, ByRef hour As Integer, ByRef minute As Integer, ByRef second As Integer, ByRef workCode As Integer) As Boolean
            If Not Ready() OrElse log Is Nothing OrElse logAt >= log.Count Then Return False
            Dim p As DevicePunch = log(logAt)
            logAt += 1
            enrollNumber = p.Enroll : verifyMode = p.Verify : inOutMode = p.InOut : workCode = 0
            year = p.Time.Year : month = p.Time.Month : day = p.Time.Day : hour = p.Time.Hour : minute = p.Time.Minute : second = p.Time.Second
            Return True
        End Function
    End Class
End Namespace
