' Stateless shared helpers. One group slices fields out of device reply strings by searching for
' fixed markers such as "success", "time=", "id=" or "name=" and cutting by index. Another group
' checks IP, port and password text with regular expressions and numeric ranges. The last two
' reshape dotted IP strings. The slicing helpers expect their markers to be present, since a -1
' from IndexOf goes straight into Substring arithmetic.
Imports System.Text.RegularExpressions

Class CommonFun
    '判断是Connect 命令是否执行成功
    Public Shared Function isCmdExecSuccess(ByVal resultStr As String) As Boolean
        ' IndexOf gives -1 when "success" is absent. The check below also treats a match at index
        ' 0 as failure, so the marker must appear after the first character.
        Dim position As Integer = resultStr.IndexOf("success")
        '保证position > 0
        If position > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '从dev_GetTime 中获取考勤机时间 
    Public Shared Function getHWDeviceTime(ByVal resultStr As String) As String
        Dim position As Integer = resultStr.IndexOf("time=")
        ' Skips the five characters of "time=" plus one more, the opening quote, so for time="X"
        ' the remainder starts at X.
        Dim tempTimeStr As String = resultStr.Substring(position + 6)
        '相对于tempTimeStr，从0开始找"的index   
        Dim quoteIndex As Integer = tempTimeStr.IndexOf("""")
        ' Cuts at the first quote left after the skip, the closing one, so time="X" returns X.
        Return tempTimeStr.Substring(0, quoteIndex)
    End Function

    '从dev_GetTime 中获取夏令时起始时间
    Public Shared Function getDayLightStartTime(ByVal resultStr As String) As String
        Dim startPos As Integer = resultStr.IndexOf("start_time=")
        Dim endPos As Integer = resultStr.IndexOf("end_time=")
        ' The slice starts at the "start_time=" marker itself and stops just before "end_time=",
        ' so the key and any separator before end_time are included.
        Dim tempTimeStr As String = resultStr.Substring(startPos, endPos - startPos)
        Return tempTimeStr
    End Function
    '从dev_GetTime 中获取夏令时结束时间
    Public Shared Function getDayLightEndTime(ByVal resultStr As String) As String
        Dim startPos As Integer = resultStr.IndexOf("end_time=")
        Dim endPos As Integer = resultStr.IndexOf(" )")
        ' Slices from "end_time=" up to the first " )" in the whole reply, which must come after
        ' the marker to give a non-negative length.
        Dim tempTimeStr As String = resultStr.Substring(startPos, endPos - startPos)
        Return tempTimeStr
    End Function

    '从dev_GetWorkStatus 命令中，获取考勤机的工作状态
    Public Shared Function getWorkStatus(ByVal resultStr As String) As String
        ' "success" is seven characters, so +9 skips it and two more characters before the status
        ' text begins.
        Dim startPos As Integer = resultStr.IndexOf("success") + 9
        ' The end is the first ")" anywhere in the reply, so it has to lie after startPos.
        Dim endPos As Integer = resultStr.IndexOf(")")
        Dim tempStatusStr As String = resultStr.Substring(startPos, endPos - startPos)
        Return tempStatusStr
    End Function

    '从dev_GetAllEmployeeearch 中获取员工的信息
    Public Shared Function getAllEmployeeID(ByVal resultStr As String) As List(Of String)
        '正则表达式的pattern
        Dim pattern As String = "id=\""([0-9]+)\"""
        Dim myMatches As MatchCollection = Regex.Matches(resultStr, pattern)
        Dim employeeList As New List(Of String)

        Dim myMatch As Match
        Dim tmpLen As Integer
        Dim tmpStr As String
        If myMatches IsNot Nothing Then
            For Each myMatch In myMatches
                tmpLen = myMatch.Value.Length
                ' Strips the four characters id=" and the closing quote: id="123" has length 8,
                ' and Substring(4, 3) yields 123.
                tmpStr = myMatch.Value.Substring(4, tmpLen - 5)
                employeeList.Add(tmpStr)
            Next
        End If
        Return employeeList
    End Function

    Public Shared Function getAllPicName(ByVal strResult As String) As List(Of String)
        '此处有坑，要注意"在strResult出现的形式是\"，已经处理过！ 处理后变成了'"'
        Dim nameList As New List(Of String)
        ' The marker is literally name= followed by a backslash and a quote, seven characters,
        ' because the reply carries quotes in escaped form.
        While strResult.IndexOf("name=\""") <> -1
            Dim startPos As Integer = strResult.IndexOf("name=\""") + "name=\""".Length
            strResult = strResult.Substring(startPos)

            Dim endPos As Integer = strResult.IndexOf("\""")
            Dim picName As String = strResult.Substring(0, endPos)
            nameList.Add(picName)

            ' Keeps the string from the closing \" onward, so the next pass searches past the name
            ' just taken; name=\"a.jpg\" adds a.jpg.
            strResult = strResult.Substring(endPos)
        End While
        Return nameList
    End Function

    Public Shared Function getPicNameFromPath(ByVal strPicPathName As String) As String
        'pos需要加1
        Dim pos As Integer = strPicPathName.LastIndexOf("\"c) + 1
        Dim strPicName As String = strPicPathName.Substring(pos, strPicPathName.Length - pos)
        Return strPicName
    End Function

    '判断IP是否有效 IP格式的正则表达式为^\d+\.\d+\.\d+\.\d+$，其中.用\转义
    Public Shared Function isValidIP(ByVal ip As String) As Boolean
        ' The pattern guarantees four dot-separated groups of one to three digits, so Split yields
        ' four parts and Integer.Parse cannot fail below.
        Dim match As Boolean = Regex.IsMatch(ip, "^[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}$")
        If match Then
            Dim strArray As String() = ip.Split(CChar("."))
            ' Length 必须为4
            If strArray.Length = 4 Then
                '每个位0 <= ip <= 255
                If Integer.Parse(strArray(0)) >= 0 AndAlso Integer.Parse(strArray(0)) <= 255 AndAlso Integer.Parse(strArray(1)) >= 0 AndAlso Integer.Parse(strArray(1)) <= 255 AndAlso Integer.Parse(strArray(2)) >= 0 AndAlso Integer.Parse(strArray(2)) <= 255 AndAlso Integer.Parse(strArray(3)) >= 0 AndAlso Integer.Parse(strArray(3)) <= 255 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Shared Function isValidIPPort(ByVal strIPPort As String) As Boolean
        ' At most six digits keeps Integer.Parse in range. The bounds are exclusive, so 1024 and
        ' 65535 are rejected and 1025 through 65534 pass.
        Dim match As Boolean = Regex.IsMatch(strIPPort, "^[0-9]{1,6}$")
        If match Then
            ' 1024 < Port < 65535
            If Integer.Parse(strIPPort) > 1024 AndAlso Integer.Parse(strIPPort) < 65535 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Shared Function isValidPassword(ByVal strPwd As String) As Boolean
        ' An empty password is accepted; otherwise only one to eight digits.
        If strPwd = "" OrElse Regex.IsMatch(strPwd, "^[0-9]{1,8}$") Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function formatIPAddress(ByVal ip As String) As String
        Dim resultIP As String = ""
        Dim strArray As String() = ip.Split(CChar("."))
        Dim i As Integer
        For i = 0 To 3 Step 1
            If strArray(i).Length <> 3 Then
                If strArray(i).Length = 1 Then
                    strArray(i) = "00" & strArray(i)
                Else
                    strArray(i) = "0" & strArray(i)
                End If
            Else
                strArray(i) = strArray(i)
            End If
        Next
        resultIP = strArray(0) & "." & strArray(1) & "." & strArray(2) & "." & strArray(3)
        Return resultIP
    End Function

    Public Shared Function removeIPDot(ByVal ip As String) As String
        Dim resultIP As String = ""
        Dim strArray As String() = ip.Split(CChar("."))
        Dim i As Integer
        ' Joins every part without dots; after formatIPAddress this gives a fixed twelve-digit
        ' string, 192168001005 in that example.
        For i = 0 To strArray.Length - 1 Step 1
            resultIP = resultIP & strArray(i)
        Next
        Return resultIP
    End Function

End Class
