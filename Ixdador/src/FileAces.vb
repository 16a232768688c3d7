Imports System.Data.SqlClient

Imports System
Imports System.IO
Friend Class FileAces

    Public Shared Sub writeAllEmployeeInfo(resultStr As String)
        ' FileMode.Create empties an existing file, so each call keeps only the latest reply. The
        ' relative path is resolved against the current working directory.
        Dim fs As New FileStream("./GetAllEmployeeInfoLog.txt", FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.WriteLine(resultStr)
        sw.Flush()
        sw.Close()
        fs.Close()
    End Sub

    Public Shared Sub writeEmployeeData(fileName As String, resultStr As String)
        ' AppendText creates the file when missing and otherwise adds to the end. Every record
        ' starts with "EmployeeInfo" and Chr(26), so a reader can split records on that character.
        Dim sw As StreamWriter = File.AppendText(fileName)
        sw.Write("EmployeeInfo" + Chr(26))
        sw.WriteLine(resultStr)
        sw.Flush()
        sw.Close()
    End Sub

    Public Shared Sub writeSpecialEmployeeInfo()
        ' Creates or empties the log and writes nothing, which leaves a zero-length file.
        Dim fs As New FileStream("./GetAllEmployeeInfoByIDLog.txt", FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.Flush()
        sw.Close()
        fs.Close()
    End Sub

    Public Shared Sub writeAllDeviceRecord(resultStr As String)
        Dim fs As New FileStream("./GetAllDeviceLog.txt", FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.WriteLine(resultStr)
        sw.Flush()
        sw.Close()
        fs.Close()
    End Sub

    Public Shared Sub writeSpecialTimeDeviceRecordInfo(resultStr As String)
        Dim fs As New FileStream("./GetDeviceByTimeLog.txt", FileMode.Create)
        Dim sw As New StreamWriter(fs)
        ' The current time is written on its own line before the reply.
        sw.WriteLine(DateTime.Now.ToLongTimeString())
        sw.WriteLine(resultStr)
        sw.Flush()
        sw.Close()
        fs.Close()
    End Sub

    Public Shared Sub creatPicDir(parDir As String, folderName As String)
        Dim picDir As String
        picDir = parDir & "\\" & folderName
        IO.Directory.CreateDirectory(picDir)
    End Sub

    Public Shared Sub save2ImageFile(strPath As String, strPicName As String, pImageData As String, nImageSize As UInt32)
        Dim strFullName As String = strPath & "\\" & strPicName
        Dim fs As New FileStream(strFullName, FileMode.Create)
        Dim sw As New StreamWriter(fs)

        sw.Write(pImageData)

        sw.Flush()
        sw.Close()
        fs.Close()
    End Sub
End Class
