Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class easy
    Dim ds As New DataSet
    Dim soft As String
    ''' <summary>
    ''' Encrypts with DES, using the UTF-8 bytes of key as the DES key and the fixed IV below, and
    ''' returns Base64 of the trimmed text; DES needs an 8-byte key, so a key of any other byte
    ''' length throws, and the exception's message is returned in place of ciphertext.
    ''' </summary>
    Public Function Encrypt(ByVal strText As String, Optional ByVal key As String = "CHANGEME") As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(key)
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(Trim(strText))
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Reverses Encrypt with the same key handling and IV; if the Base64 is malformed or the key or
    ''' padding is wrong, the exception message comes back as if it were the plain text.
    ''' </summary>
    Public Function Decrypt(ByVal strText As String, Optional ByVal key As String = "CHANGEME") As String
        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        ' This array is only a placeholder; FromBase64String below replaces it with the decoded
        ' bytes.
        Dim inputByteArray(strText.Length) As Byte
        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(key)
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(Trim(strText))
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Encoding.UTF8.GetString(ms.ToArray())
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Loads an XML file into a DataSet, flattens its first table to a string grid indexed (row,
    ''' column), and decrypts every cell with Decrypt when IsEncrypted is set; valdalorrun.xml and
    ''' valdalorrun2.xml are read this way, easynewfile.xml in plain form.
    ''' </summary>
    Public Function Xml2Array(ByVal XmlFileName As String, Optional ByVal IsEncrypted As Boolean = False, Optional ByVal key As String = "&%!@?,:*") As System.Array
        Dim tempds As New DataSet
        tempds.ReadXml(XmlFileName)
        Dim myStrings(,) As String = DataSet2ArrayList(tempds) '读取XML表的数据
        Dim i As Integer = 0
        Dim j As Integer
        Dim iMaxStrings As Integer = myStrings.GetUpperBound(0) '行数
        Dim jMaxStrings As Integer = myStrings.GetUpperBound(1) '列行
        For i = 0 To iMaxStrings
            For j = 0 To jMaxStrings
                If IsEncrypted = True Then
                    myStrings(i, j) = Decrypt(myStrings(i, j), key) '解密数据
                End If
            Next
        Next
        Return myStrings
    End Function
    '将DataSet转换为一个数组
    Public Function DataSet2ArrayList(ByVal ds As DataSet) As System.Array
        ' Only Tables(0) is converted; any other tables read from the XML are ignored.
        Dim MaxRow, MaxColumn As Integer
        Dim MyStrings(0, 0) As String
        MaxRow = ds.Tables(0).Rows.Count - 1
        MaxColumn = ds.Tables(0).Columns.Count - 1
        ReDim MyStrings(MaxRow, MaxColumn)
        Dim Arow As DataRow
        Dim j As Integer = 0
        Dim k As Integer = 0
        For Each Arow In ds.Tables(0).Rows
            For k = 0 To MaxColumn
                ' Appending "" turns a DBNull cell into an empty string before trimming, so every
                ' cell of the grid holds a string.
                MyStrings(j, k) = Trim(Arow(k) & "")
            Next
            j = j + 1
        Next
        Return MyStrings
    End Function
    ''' <summary>
    ''' Kills every running process whose lowercased name equals kpn without its extension; any
    ''' exception ends the whole loop, so processes after a failing one are left running.
    ''' </summary>
    Public Sub KillProcess(ByVal kpn As String) '停止进程
        Dim tempkpn As String = kpn.ToLower
        Dim myProcesses() As Process
        Dim myProcess As Process
        Dim prostr As String
        If InStr(tempkpn, ".") > 0 Then
            ' Any dot drops the last four characters, so "App.EXE" becomes "app".
            tempkpn = Microsoft.VisualBasic.Left(tempkpn, Len(tempkpn) - 4)
        End If
        Try
            myProcesses = Process.GetProcesses
            For Each myProcess In myProcesses
                prostr = myProcess.ProcessName.ToLower
                ' Under Mono a program runs as mono-sgen: its name is the exe that follows on the command line.
                If prostr.StartsWith("mono") Then prostr = LCase(Path.GetFileNameWithoutExtension(Split(File.ReadAllText("/proc/" & myProcess.Id & "/cmdline"), vbNullChar)(1)))
                If prostr = tempkpn Then
                    myProcess.Kill()
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Startup sequence: read the local config, stop the managed program, fetch the server's
    ''' config, update when it differs, then always restart the program and exit.
    ''' </summary>
    Private Sub easy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists("valdalorrun.xml") = False Then
            MsgBox("valdalorrun.xml文件丢失！")
            Application.Exit()
            Exit Sub
        End If
        ' Row 0 of the config supplies (0,0) the name shown while updating, (0,1) the server host,
        ' (0,2) the program file, and (0,3) and (0,4) the two values compared against the server
        ' copy.
        Dim mystrarr(,) As String = Xml2Array("valdalorrun.xml", True)
        soft = LCase(mystrarr(0, 2))
        soft = Replace(soft, ".exe", "")
        Me.Hide()
        ' The running program is stopped first so that its files can be overwritten during the
        ' update.
        KillProcess(soft)

        ' Leftovers from an earlier run are removed so that the File.Exists check further down
        ' sees only a file downloaded in this run.
        File.Delete("valdalorrun2.xml")
        File.Delete("easynewfile.xml")
        '检查是否有网
        Dim canupdate As Boolean = False
        Dim sresult As Boolean
        If My.Computer.Network.IsAvailable Then
            Try
                sresult = My.Computer.Network.Ping("www.baidu.com") '检查能否连接 www.baidu.com
                If sresult = True Then
                    ' A failed download is swallowed; the missing valdalorrun2.xml then simply
                    ' means no update.
                    My.Computer.Network.DownloadFile("http://" & Trim(mystrarr(0, 1)) & "/valdalor/" & soft & "/valdalorrun.xml", "valdalorrun2.xml")
                End If
            Catch ex As Exception

            End Try
        End If
        If File.Exists("valdalorrun2.xml") Then
            canupdate = True
        End If
        If canupdate = True Then
            canupdate = False
            Dim mystrarr2(,) As String
            Try
                mystrarr2 = Xml2Array("valdalorrun2.xml", True)
                ' An update is triggered only when column 3 or column 4 differs between the local
                ' and server configs; a read or decrypt failure leaves canupdate False.
                If mystrarr(0, 3) <> mystrarr2(0, 3) Or mystrarr(0, 4) <> mystrarr2(0, 4) Then
                    canupdate = True
                End If
            Catch ex As Exception
            End Try
        End If
        If canupdate Then
            Try
                upsys()
            Catch ex As Exception
            End Try
        End If
        ' The program is restarted whether or not the update ran or succeeded.
        Dim myNewProcess As New Process
        myNewProcess.StartInfo.FileName = Trim(mystrarr(0, 2))
        myNewProcess.Start()
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Expects soft to be set and valdalorrun2.xml to exist already, so it runs only from easy_Load
    ''' after the comparison; its exceptions are caught there.
    ''' </summary>
    Public Sub upsys()
        Dim mystrarr(,) As String = Xml2Array("valdalorrun.xml", True)
        Dim mystrarr2(,) As String = Xml2Array("valdalorrun2.xml", True)
        Dim upflag As Boolean = False
        Label1.Text = "请稍候，" & mystrarr(0, 0) & "升级中。。。"
        My.Computer.Network.DownloadFile("http://" & Trim(mystrarr(0, 1)) & "/valdalor/" & soft & "/easynewfile.xml", "easynewfile.xml")
        Dim runexe As String
        If File.Exists("valdalorrun2.xml") And File.Exists("easynewfile.xml") Then
            upflag = True
        End If
        If upflag Then
            ' Each row of the file list is name, last-write timestamp, and a "TRUE" flag for files
            ' to start.
            Dim mystrarr3(,) As String = Xml2Array("easynewfile.xml")
            Dim h, a, b, v As Integer
            b = mystrarr3.GetUpperBound(0)
            runexe = ""
            Label1.Refresh()
            Application.DoEvents()
            Me.Show()
            ' Each file advances the bar by Int(100 / count): 4 files give 25 per step, 3 files
            ' give 33 and end at 99 until the bar is set to 100 after the loop.
            h = Int(100 / (b + 1))
            For a = 0 To b
                Application.DoEvents()
                v = ProgressBar1.Value + h
                If v > 100 Then v = 100
                ProgressBar1.Value = v
                ProgressBar1.Refresh()
                Dim filename As String = mystrarr3(a, 0)
                Dim filetime As String = mystrarr3(a, 1)
                Dim filerun As String = mystrarr3(a, 2)
                ' Empty names and names that resolve outside the current directory are skipped, so
                ' no download is written elsewhere.
                If filename <> "" AndAlso IsInsideBase(filename) Then
                    Dim filesoft As String = "http://" & Trim(mystrarr(0, 1)) & "/valdalor/" & soft & "/" & filename
                    Dim isdown As Boolean = False
                    If File.Exists(filename) Then
                        Dim checktime As String
                        checktime = File.GetLastWriteTime(filename)
                        ' The local time is turned into a string in the current culture's format
                        ' and only the first 16 characters of each value are compared; any
                        ' difference forces a fresh download.
                        If Not Mid(checktime, 1, 16) = Mid(filetime, 1, 16) Then
                            isdown = True
                        End If
                    Else
                        isdown = True
                    End If
                    If isdown Then '下载
                        File.Delete(filename)
                        My.Computer.Network.DownloadFile(filesoft, filename)
                    End If
                    ' A flagged file is started right after its check, and the last one is
                    ' remembered so it can be deleted after the loop.
                    If UCase(filerun) = "TRUE" Then '是否运行
                        runexe = filename
                        Dim myNewProcess As New Process
                        myNewProcess.StartInfo.FileName = filename
                        myNewProcess.Start()
                    End If
                End If
            Next
            ' The server config becomes the local one, so the next startup's comparison matches
            ' and the update is not repeated.
            File.Copy("valdalorrun2.xml", "valdalorrun.xml", True)
            File.Delete("valdalorrun2.xml")
            File.Delete("easynewfile.xml")
            If Not runexe = "" Then
                File.Delete(runexe)
            End If
            Label1.Text = "升级完成"
            Label1.Refresh()
            ProgressBar1.Value = 100
        End If
    End Sub
    Private Function IsInsideBase(ByVal name As String) As Boolean
        Dim baseDir As String = Path.GetFullPath(Directory.GetCurrentDirectory())
        ' The trailing separator stops a sibling folder such as "app2" from passing the prefix
        ' test for "app".
        If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseDir &= Path.DirectorySeparatorChar
        End If
        Dim fullPath As String
        Try
            ' Paths such as "..\x.exe" resolve outside baseDir and fail the check below; a name
            ' that cannot form a path throws and yields False.
            fullPath = Path.GetFullPath(Path.Combine(baseDir, name))
        Catch ex As Exception
            Return False
        End Try
        Return fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
