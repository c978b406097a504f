''' <summary>
''' Writes log and data files as text. The log writers open fixed names in the working directory
''' with FileMode.Create, so each call replaces the previous file; writeSpecialEmployeeInfo only
''' creates or empties its file. writeEmployeeData instead appends to a caller-named file, writing
''' "EmployeeInfo" and ChrW(26) before the text, and writeSpecialTimeDeviceRecordInfo writes the
''' current long time above the text. creatPicDir and save2ImageFile join folder and file names with
''' the "\\" literal. save2ImageFile writes the image string through ISO-8859-1, which maps each
''' character from 0 to 255 to one byte, so a string carrying raw bytes reaches the file byte for
''' byte.
''' </summary>
Class FileAces
    Public Shared Sub writeAllEmployeeInfo(ByVal resultStr As String)
        Dim file As New System.IO.FileStream("./GetAllEmployeeInfoLog.txt", System.IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(file)
        sw.WriteLine(resultStr)

        sw.Flush()
        sw.Close()
        file.Close()
    End Sub

    Public Shared Sub writeEmployeeData(ByVal fileName As String, ByVal resultStr As String)
        Dim file As System.IO.StreamWriter = System.IO.File.AppendText(fileName)
        file.Write("EmployeeInfo" & ChrW(26))
        file.WriteLine(resultStr)

        file.Flush()
        file.Close()
    End Sub

    Public Shared Sub writeSpecialEmployeeInfo()
        Dim file As New System.IO.FileStream("./GetAllEmployeeInfoByIDLog.txt", System.IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(file)

        sw.Flush()
        sw.Close()
        file.Close()
    End Sub

    Public Shared Sub writeAllDeviceRecord(ByVal resultStr As String)
        Dim file As New System.IO.FileStream("./GetAllDeviceLog.txt", System.IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(file)
        sw.WriteLine(resultStr)

        sw.Flush()
        sw.Close()
        file.Close()
    End Sub

    Public Shared Sub writeSpecialTimeDeviceRecordInfo(ByVal resultStr As String)
        Dim file As New System.IO.FileStream("./GetDeviceByTimeLog.txt", System.IO.FileMode.Create)
        Dim sw As New System.IO.StreamWriter(file)

        sw.WriteLine(System.DateTime.Now.ToLongTimeString())
        sw.WriteLine(resultStr)
        sw.Flush()
        sw.Close()
        file.Close()
    End Sub

    Public Shared Sub creatPicDir(ByVal parDir As String, ByVal folderName As String)
        Dim newDictory As String = parDir & "\\" & folderName
        System.IO.Directory.CreateDirectory(newDictory)
    End Sub

    Public Shared Sub save2ImageFile(ByVal strPath As String, ByVal strPicName As String, ByVal pImageData As String, ByVal nImageSize As UInteger)
        Dim strFileName As String = strPath & "\\" & strPicName
        Dim file As New System.IO.FileStream(strFileName, System.IO.FileMode.Create)
        Dim stream As System.IO.StreamWriter = Nothing
        Try
            stream = New System.IO.StreamWriter(file, System.Text.Encoding.GetEncoding("iso-8859-1"))
            stream.Write(pImageData)
            stream.Flush()
        Finally
            If stream IsNot Nothing Then stream.Close()
            file.Close()
        End Try
    End Sub
End Class
