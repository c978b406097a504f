' Stand-in for HwDevComm.dll, the native Windows library through which mHanFace talks to Hanvon face
' terminals, and for the kernel32 memory calls (GlobalAlloc, GlobalLock, GlobalUnlock, GlobalFree)
' that carry its command text; neither loads on Linux. HwDev_Execute finds the terminal by the
' ip_address and port_number of the device text, in the device file (stubs/DeviceFile), and carries
' out the commands that the program sends: GetDeviceInfo, GetRecord (the punches between two
' times, one "time=" line each), GetEmployeeID, GetEmployee, SetEmployee (the face is template 50),
' SetNameTable and InitDeviceAdmin. It returns 0 and a reply holding result="success", or
' result="failed"; a terminal that the file doesn't hold gives -1.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Public Class HwDevComm
    Public Shared Function GlobalAlloc(ByVal uFlags As Integer, ByVal dwBytes As Integer) As IntPtr
        Return Marshal.AllocHGlobal(dwBytes)
    End Function

    Public Shared Function GlobalLock(ByVal hMem As IntPtr) As IntPtr
        Return hMem
    End Function

    Public Shared Function GlobalUnlock(ByVal hMem As IntPtr) As Boolean
        Return True
    End Function

    Public Shared Function GlobalFree(ByVal hMem As IntPtr) As IntPtr
        If hMem <> IntPtr.Zero Then Marshal.FreeHGlobal(hMem)
        Return IntPtr.Zero
    End Function

    ''' <summary>Releases a reply of HwDev_Execute.</summary>
    Public Shared Function HwDev_Finish(ByRef pRecvBuf As IntPtr) As Integer
        Return GlobalFree(pRecvBuf).ToInt32()
    End Function

    Public Shared Function HwDev_Execute(ByVal pDevInfoBuf As String, ByVal nDevInfoLen As Integer, ByVal pSendBuf As IntPtr, ByVal nSendLen As Integer, ByRef pRecvBuf As IntPtr, ByRef pRecvLen As UInteger, ByVal pFuncTotalDone As [Delegate]) As Integer
        Dim dev As DeviceFile = DeviceFile.FindNet(Field(pDevInfoBuf, "ip_address"), Val(Field(pDevInfoBuf, "port_number")))
        If dev Is Nothing Then Return -1
        Dim sent(nSendLen - 1) As Byte
        Marshal.Copy(pSendBuf, sent, 0, nSendLen)
        Dim reply As String = Carry(dev, Text.Encoding.Default.GetString(sent))
        pRecvBuf = Marshal.StringToHGlobalAnsi(reply)
        pRecvLen = reply.Length
        Return 0
    End Function

    ''' <summary>The quoted value of a name = "value" field, or "".</summary>
    Private Shared Function Field(ByVal text As String, ByVal name As String) As String
        Return Regex.Match(text, "\b" & name & "\s*=\s*""([^""]*)""").Groups(1).Value
    End Function

    Private Shared Function Carry(ByVal dev As DeviceFile, ByVal command As String) As String
        Dim ok As String = "Return(result=""success"""
        Dim name As String = command.Substring(0, Math.Max(0, command.IndexOf("(")))
        Select Case name
            Case "GetDeviceInfo"
                Return ok & " serial_no=""" & dev.Serial & """)"
            Case "GetRecord"
                Dim first As Date = CDate(Field(command, "start_time"))
                Dim last As Date = CDate(Left(Field(command, "end_time"), 10)).AddDays(1)
                Dim r As New Text.StringBuilder(ok & ")")
                For Each p As DevicePunch In dev.Punches.Where(Function(x) x.Time >= first AndAlso x.Time < last)
                    Dim u As DeviceUser = dev.FindUser(p.Enroll)
                    r.Append(vbCrLf & "time=""" & p.Time.ToString(DeviceFile.Stamp) & """ id=""" & p.Enroll & """ name=""" & If(u Is Nothing, "", u.Name) & """ workcode=""0"" status=""" & p.InOut & """ verify=""" & Choose(Math.Min(Math.Max(p.Verify, 1), 4), "FP", "Password", "Card", "Face") & """")
                Next
                Return r.ToString()
            Case "GetEmployeeID"
                Return ok & String.Concat(dev.Users.Select(Function(u) " id=""" & u.Enroll & """")) & ")"
            Case "GetEmployee"
                Dim u As DeviceUser = dev.FindUser(Field(command, "id"))
                If u Is Nothing Then Exit Select
                Dim face As String = dev.GetEnrollment(u.Enroll, 50)
                Return ok & " id=""" & u.Enroll & """ name=""" & u.Name & """ face_data=""" & face & """)"
            Case "SetEmployee"
                If Field(command, "id") = "" Then Exit Select
                Dim u As DeviceUser = dev.SetUser(Field(command, "id"))
                u.Name = Field(command, "name")
                If Field(command, "face_data") <> "" Then dev.SetTemplate(u.Enroll, 50, 0, Field(command, "face_data"))
                dev.Save()
                Return ok & ")"
            Case "SetNameTable"
                For Each m As Match In Regex.Matches(command, "(\w+)=""([^""]*)""")
                    Dim u As DeviceUser = dev.FindUser(m.Groups(1).Value)
                    If u IsNot Nothing Then u.Name = m.Groups(2).Value
                Next
                dev.Save()
                Return ok & ")"
            Case "InitDeviceAdmin"
                dev.Users.ForEach(Sub(u) u.Privilege = 0)
                dev.Save()
                Return ok & ")"
        End Select
        Return "Return(result=""failed"")"
    End Function
End Class
