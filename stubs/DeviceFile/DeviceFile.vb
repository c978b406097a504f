' Stand-in for the attendance terminals themselves (ZKTeco, SBXPC, FK/WitEasy, HSeries, Hanvon and
' RealTime clocks), which can't be had here. Each terminal is a section of one plain text file, whose
' path the environment variable TALLENEX_DEVICE_FILE gives (else devices.txt beside the program).
' The SDK stand-ins connect to the section whose address or machine number fits, and read and write
' its users, templates, punch log and clock there; no network is used.
'
' One record a line, fields separated by |; blank lines and lines starting with # are skipped:
'   device|machine number|ip address|port|serial number|text that its display shows
'   user|enroll number|name|password|privilege|enabled (1/0)|card number
'   template|enroll number|finger index|flag|data
'   punch|enroll number|yyyy-MM-dd HH:mm:ss|verify mode|in/out mode|new (1/0)
'   clock|seconds that the terminal's clock runs ahead of this computer's
' The lines after a device line belong to that terminal. Saving rewrites the file without comments.
Imports System.Globalization
Imports System.IO

Public Class DeviceUser
    Public Enroll As String, Name As String = "", Password As String = "", Privilege As Integer
    Public Enabled As Boolean = True, Card As String = ""
End Class

Public Class DeviceTemplate
    Public Enroll As String, Index As Integer, Flag As Integer, Data As String
End Class

Public Class DevicePunch
    Public Enroll As String, Time As Date, Verify As Integer, InOut As Integer, IsNew As Boolean = True
End Class

Public Class DeviceFile
    Public Const Stamp As String = "yyyy-MM-dd HH:mm:ss", PasswordIndex As Integer = 10, CardIndex As Integer = 11
    Public Number As Integer, Ip As String = "", Port As Integer, Serial As String = "", Message As String = ""
    Public ClockOffset As Double
    Public ReadOnly Users As New List(Of DeviceUser)
    Public ReadOnly Templates As New List(Of DeviceTemplate)
    Public ReadOnly Punches As New List(Of DevicePunch)
    Private Position As Integer

    Public Shared ReadOnly Property FilePath As String
        Get
            Dim p As String = Environment.GetEnvironmentVariable("TALLENEX_DEVICE_FILE")
            If String.IsNullOrEmpty(p) Then p = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices.txt")
            Return p
        End Get
    End Property

    Public Shared Function LoadAll() As List(Of DeviceFile)
        Dim all As New List(Of DeviceFile)
        If Not File.Exists(FilePath) Then Return all
        Dim dev As DeviceFile = Nothing
        For Each line As String In File.ReadAllLines(FilePath)
            If line.Trim() = "" OrElse line.TrimStart().StartsWith("#") Then Continue For
            Dim f() As String = line.Split(New Char() {"|"c}, If(line.StartsWith("template"), 5, 7))
            ReDim Preserve f(6)
            Select Case f(0).Trim().ToLower()
                Case "device"
                    dev = New DeviceFile With {.Number = Val(f(1)), .Ip = Trim(f(2)), .Port = Val(f(3)), .Serial = Trim(f(4)), .Message = Trim(f(5)), .Position = all.Count}
                    all.Add(dev)
                Case "user"
                    dev.Users.Add(New DeviceUser With {.Enroll = Trim(f(1)), .Name = f(2), .Password = f(3), .Privilege = Val(f(4)), .Enabled = Trim(f(5)) <> "0", .Card = Trim(f(6))})
                Case "template"
                    dev.Templates.Add(New DeviceTemplate With {.Enroll = Trim(f(1)), .Index = Val(f(2)), .Flag = Val(f(3)), .Data = f(4)})
                Case "punch"
                    dev.Punches.Add(New DevicePunch With {.Enroll = Trim(f(1)), .Time = Date.ParseExact(Trim(f(2)), Stamp, CultureInfo.InvariantCulture), .Verify = Val(f(3)), .InOut = Val(f(4)), .IsNew = Trim(f(5)) <> "0"})
                Case "clock"
                    dev.ClockOffset = Val(f(1))
            End Select
        Next
        Return all
    End Function

    ''' <summary>The terminal at this network address, or Nothing.</summary>
    Public Shared Function FindNet(ByVal ip As String, ByVal port As Integer) As DeviceFile
        Return LoadAll().FirstOrDefault(Function(d) d.Ip = Trim(ip) AndAlso d.Port = port)
    End Function

    ''' <summary>The terminal of this machine number (serial and USB links), or Nothing.</summary>
    Public Shared Function FindNumber(ByVal number As Integer) As DeviceFile
        Return LoadAll().FirstOrDefault(Function(d) d.Number = number)
    End Function

    ''' <summary>Writes this terminal back into the file, in its place among the others.</summary>
    Public Sub Save()
        Dim all As List(Of DeviceFile) = LoadAll()
        If Position < all.Count Then all(Position) = Me Else all.Add(Me)
        Dim w As New List(Of String)
        For Each d As DeviceFile In all
            w.Add(String.Join("|", "device", d.Number, d.Ip, d.Port, d.Serial, d.Message))
            If d.ClockOffset <> 0 Then w.Add("clock|" & d.ClockOffset.ToString(CultureInfo.InvariantCulture))
            For Each u As DeviceUser In d.Users
                w.Add(String.Join("|", "user", u.Enroll, u.Name, u.Password, u.Privilege, If(u.Enabled, 1, 0), u.Card))
            Next
            For Each t As DeviceTemplate In d.Templates
                w.Add(String.Join("|", "template", t.Enroll, t.Index, t.Flag, t.Data))
            Next
            For Each p As DevicePunch In d.Punches
                w.Add(String.Join("|", "punch", p.Enroll, p.Time.ToString(Stamp, CultureInfo.InvariantCulture), p.Verify, p.InOut, If(p.IsNew, 1, 0)))
            Next
        Next
        File.WriteAllLines(FilePath, w)
    End Sub

    ''' <summary>The terminal's clock, kept as its distance from this computer's.</summary>
    Public Property Clock As Date
        Get
            Return Date.Now.AddSeconds(ClockOffset)
        End Get
        Set(ByVal value As Date)
            ClockOffset = Math.Round((value - Date.Now).TotalSeconds)
        End Set
    End Property

    Public Function FindUser(ByVal enroll As String) As DeviceUser
        Return Users.FirstOrDefault(Function(u) u.Enroll = Trim(enroll))
    End Function

    ''' <summary>The user of this number, added when the terminal has none.</summary>
    Public Function SetUser(ByVal enroll As String) As DeviceUser
        Dim u As DeviceUser = FindUser(enroll)
        If u Is Nothing Then
            u = New DeviceUser With {.Enroll = Trim(enroll)}
            Users.Add(u)
        End If
        Return u
    End Function

    ''' <summary>Removes a user and his templates; False when there is none.</summary>
    Public Function DeleteUser(ByVal enroll As String) As Boolean
        Templates.RemoveAll(Function(t) t.Enroll = Trim(enroll))
        Return Users.RemoveAll(Function(u) u.Enroll = Trim(enroll)) > 0
    End Function

    Public Function FindTemplate(ByVal enroll As String, ByVal index As Integer) As DeviceTemplate
        Return Templates.FirstOrDefault(Function(t) t.Enroll = Trim(enroll) AndAlso t.Index = index)
    End Function

    Public Sub SetTemplate(ByVal enroll As String, ByVal index As Integer, ByVal flag As Integer, ByVal data As String)
        Templates.RemoveAll(Function(t) t.Enroll = Trim(enroll) AndAlso t.Index = index)
        Templates.Add(New DeviceTemplate With {.Enroll = Trim(enroll), .Index = index, .Flag = flag, .Data = data})
    End Sub

    ''' <summary>
    ''' The enrolments as the terminals of the FK, SBXPC and RealTime kind list them, by backup
    ''' number: each template of each user, his password as 10 (also when he holds nothing else)
    ''' and his card as 11.
    ''' </summary>
    Public Function Enrollments() As List(Of DeviceTemplate)
        Dim r As New List(Of DeviceTemplate)
        For Each u As DeviceUser In Users
            Dim own As List(Of DeviceTemplate) = Templates.Where(Function(t) t.Enroll = u.Enroll).OrderBy(Function(t) t.Index).ToList()
            r.AddRange(own)
            If u.Password <> "" OrElse (own.Count = 0 AndAlso u.Card = "") Then r.Add(New DeviceTemplate With {.Enroll = u.Enroll, .Index = PasswordIndex, .Data = u.Password})
            If u.Card <> "" Then r.Add(New DeviceTemplate With {.Enroll = u.Enroll, .Index = CardIndex, .Data = u.Card})
        Next
        Return r
    End Function

    ''' <summary>The data of one enrolment (see Enrollments), or Nothing.</summary>
    Public Function GetEnrollment(ByVal enroll As String, ByVal index As Integer) As String
        Dim u As DeviceUser = FindUser(enroll)
        If u Is Nothing Then Return Nothing
        If index = PasswordIndex Then Return u.Password
        If index = CardIndex Then Return If(u.Card = "", Nothing, u.Card)
        Dim t As DeviceTemplate = FindTemplate(enroll, index)
        Return If(t Is Nothing, Nothing, t.Data)
    End Function

    ''' <summary>Stores one enrolment, adding the user when new.</summary>
    Public Sub SetEnrollment(ByVal enroll As String, ByVal index As Integer, ByVal privilege As Integer, ByVal data As String)
        Dim u As DeviceUser = SetUser(enroll)
        u.Privilege = privilege
        If index = PasswordIndex Then
            u.Password = data
        ElseIf index = CardIndex Then
            u.Card = data
        Else
            SetTemplate(enroll, index, 0, data)
        End If
    End Sub

    ''' <summary>
    ''' Removes one enrolment, or with 12 and above the whole user, who also goes when nothing is
    ''' left; False when there was none.
    ''' </summary>
    Public Function DeleteEnrollment(ByVal enroll As String, ByVal index As Integer) As Boolean
        Dim u As DeviceUser = FindUser(enroll)
        If u Is Nothing OrElse (index < 12 AndAlso GetEnrollment(enroll, index) Is Nothing) Then Return False
        If index = PasswordIndex Then u.Password = ""
        If index = CardIndex Then u.Card = ""
        Templates.RemoveAll(Function(t) t.Enroll = u.Enroll AndAlso t.Index = index)
        If index >= 12 OrElse (u.Password = "" AndAlso u.Card = "" AndAlso Not Templates.Any(Function(t) t.Enroll = u.Enroll)) Then DeleteUser(enroll)
        Return True
    End Function

    ''' <summary>Binary template data (an array of bytes or integers) as text, and back.</summary>
    Public Shared Function Pack(ByVal data As Array) As String
        Dim b(Buffer.ByteLength(data) - 1) As Byte
        Buffer.BlockCopy(data, 0, b, 0, b.Length)
        Return Convert.ToBase64String(b)
    End Function

    Public Shared Sub Unpack(ByVal text As String, ByVal target As Array)
        Dim b() As Byte = Convert.FromBase64String(text)
        Buffer.BlockCopy(b, 0, target, 0, Math.Min(b.Length, Buffer.ByteLength(target)))
    End Sub

    ''' <summary>
    ''' The counts that the terminals' status queries give: managers, users, fingers (templates
    ''' 0-9), passwords, cards, faces (templates 12 and up), punches; 0 for what isn't kept.
    ''' </summary>
    Public Function Count(ByVal kind As String) As Integer
        Select Case kind
            Case "managers" : Return Users.Where(Function(u) u.Privilege > 0).Count()
            Case "users" : Return Users.Count
            Case "fingers" : Return Templates.Where(Function(t) t.Index < 10).Count()
            Case "passwords" : Return Users.Where(Function(u) u.Password <> "").Count()
            Case "cards" : Return Users.Where(Function(u) u.Card <> "").Count()
            Case "faces" : Return Templates.Where(Function(t) t.Index >= 12).Count()
            Case "punches" : Return Punches.Count
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' The punches a log read returns: all of them, or only those not read before, which are then
    ''' marked read.
    ''' </summary>
    Public Function ReadLog(ByVal onlyNew As Boolean) As List(Of DevicePunch)
        Dim r As List(Of DevicePunch) = Punches.Where(Function(p) p.IsNew OrElse Not onlyNew).ToList()
        If onlyNew AndAlso r.Count > 0 Then
            r.ForEach(Sub(p) p.IsNew = False)
            Save()
        End If
        Return r
    End Function
End Class
