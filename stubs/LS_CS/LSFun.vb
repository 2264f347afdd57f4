' Stand-in for the maker's helper library LS_CS (not served by any registry): LSFun, which every
' screen calls as easyjxcfun.lstool, written from its callers. Only the members the program calls.
' This file: encryption, XML/DataSet conversions, strings, the PC and web helpers, the tree views.
' LSFun.Data.vb holds the database members; LSFun.Print.vb holds DataSet_Pnt and out2xls.
Partial Public Class LSFun

    '—— encryption (DES with a fixed IV, base64; same as easyrun's copy in easy.vb) ——
    Public Function Encrypt(ByVal strText As String, Optional ByVal key As String = "CHANGEME") As String
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            Dim byKey() As Byte = Encoding.UTF8.GetBytes(key)
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(Trim(strText))
            Dim ms As New MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Convert.ToBase64String(ms.ToArray())
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Function Decrypt(ByVal strText As String, Optional ByVal key As String = "CHANGEME") As String
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        Try
            Dim byKey() As Byte = Encoding.UTF8.GetBytes(key)
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = Convert.FromBase64String(Trim(strText))
            Dim ms As New MemoryStream()
            Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateDecryptor(byKey, IV), System.Security.Cryptography.CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            Return Encoding.UTF8.GetString(ms.ToArray())
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' Hash of a password as stored in users.pwd: upper-case hex of the "MD5" or "SHA1" digest of its UTF-8 bytes.
    Public Function Encrypt_HashPassword(ByVal pwd As String, Optional ByVal format As String = "MD5") As String
        Dim h As System.Security.Cryptography.HashAlgorithm = System.Security.Cryptography.HashAlgorithm.Create(format)
        Return BitConverter.ToString(h.ComputeHash(Encoding.UTF8.GetBytes(pwd & ""))).Replace("-", "")
    End Function

    '—— XML and DataSet conversions ——
    ' Rows and columns of an XML table file, every cell decrypted when IsEncrypted.
    Public Function Xml2Array(ByVal XmlFileName As String, Optional ByVal IsEncrypted As Boolean = False, Optional ByVal key As String = "CHANGEME") As System.Array
        Dim tempds As New DataSet
        tempds.ReadXml(XmlFileName)
        Dim myStrings(,) As String = DataSet2ArrayList(tempds)
        For i = 0 To myStrings.GetUpperBound(0)
            For j = 0 To myStrings.GetUpperBound(1)
                If IsEncrypted Then myStrings(i, j) = Decrypt(myStrings(i, j), key)
            Next
        Next
        Return myStrings
    End Function

    ' The first table of a DataSet as a (rows, columns) string array; upper bound -1 when it has no rows.
    Public Function DataSet2ArrayList(ByVal ds As DataSet) As System.Array
        Dim t As DataTable = ds.Tables(0)
        Dim MyStrings(t.Rows.Count - 1, t.Columns.Count - 1) As String
        For j = 0 To t.Rows.Count - 1
            For k = 0 To t.Columns.Count - 1
                MyStrings(j, k) = Trim(t.Rows(j)(k) & "")
            Next
        Next
        Return MyStrings
    End Function

    ' The first row of the first table, one string per column (empty strings when there is no row).
    Public Function DataSet2Array(ByVal ds As DataSet) As String()
        Dim t As DataTable = ds.Tables(0)
        Dim s(t.Columns.Count - 1) As String
        For k = 0 To s.Length - 1
            s(k) = If(t.Rows.Count = 0, "", Trim(t.Rows(0)(k) & ""))
        Next
        Return s
    End Function

    Public Sub DataSet2XmlFile(ByVal ds As DataSet, ByVal filename As String)
        ds.WriteXml(filename)
    End Sub

    ' A one-table DataSet from a (rows, columns) array; names are comma-separated column names,
    ' "" gives Column1, Column2, ...
    Public Function DataSet_Create_FromArray(ByVal arr(,) As String, Optional ByVal names As String = "") As DataSet
        Dim t As New DataTable
        Dim n() As String = Split(names, ",")
        For k = 0 To arr.GetUpperBound(1)
            If names <> "" AndAlso k <= n.GetUpperBound(0) Then t.Columns.Add(Trim(n(k))) Else t.Columns.Add()
        Next
        For j = 0 To arr.GetUpperBound(0)
            Dim r As DataRow = t.NewRow
            For k = 0 To arr.GetUpperBound(1)
                r(k) = arr(j, k)
            Next
            t.Rows.Add(r)
        Next
        Dim ds As New DataSet
        ds.Tables.Add(t)
        Return ds
    End Function

    Public Function DataSet_Create_FromXMLFile(ByVal filename As String) As DataSet
        Dim ds As New DataSet
        ds.ReadXml(filename)
        Return ds
    End Function

    ' A DataSet read from XML text; no tables when the text is empty or not XML.
    Public Function DataSet_Create_FromXMLString(ByVal xml As String) As DataSet
        Dim ds As New DataSet
        Try
            ds.ReadXml(New StringReader(xml & ""))
        Catch ex As Exception
            ds = New DataSet
        End Try
        Return ds
    End Function

    '—— strings ——
    ' s padded with c to length n: "L" pads on the left (CHR_BH2X("7", 3, "0", "L") = "007"), else on the right.
    Public Function CHR_BH2X(ByVal s As String, ByVal n As Integer, Optional ByVal c As String = "0", Optional ByVal side As String = "L") As String
        s = s & ""
        If UCase(side) = "L" Then Return s.PadLeft(n, CChar(c))
        Return s.PadRight(n, CChar(c))
    End Function

    ' A registration code: the letters and digits of s upper-cased, cut or padded with "0" to n
    ' groups of five, joined by "-" (the form of sys_reg's mask "aaaaa-aaaaa-…").
    Public Function CHR_RegFormat(ByVal s As String, ByVal n As Integer) As String
        Dim a As String = Regex.Replace(UCase(s & ""), "[^A-Z0-9]", "").PadRight(5 * n, "0"c)
        Dim g(n - 1) As String
        For k = 0 To n - 1
            g(k) = a.Substring(5 * k, 5)
        Next
        Return Join(g, "-")
    End Function

    ' s for a URL query value (UTF-8); mode 1 writes spaces as %20, otherwise as +.
    Public Function CHR_UrlEncode(ByVal s As String, Optional ByVal mode As Integer = 0) As String
        If mode = 1 Then Return Uri.EscapeDataString(s & "")
        Return System.Net.WebUtility.UrlEncode(s & "")
    End Function

    Public Function CHR_STR2ARRAY(ByVal s As String, Optional ByVal sep As String = ",") As String()
        Return Split(s & "", sep)
    End Function

    ' s without the characters that XML markup reserves (& < > ").
    Public Function CHR_XMLCHAR(ByVal s As String) As String
        Return Regex.Replace(Trim(s & ""), "[&<>""]", "")
    End Function

    '—— PC and web ——
    ' Ends every process of that name (".exe" may be given), as easy.vb's KillProcess.
    Public Sub PC_KillProcess(ByVal kpn As String)
        Dim tempkpn As String = kpn.ToLower
        If InStr(tempkpn, ".") > 0 Then tempkpn = Left(tempkpn, Len(tempkpn) - 4)
        Try
            For Each p As Process In Process.GetProcesses
                If p.ProcessName.ToLower = tempkpn Then p.Kill()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ' The MAC address of the first working network adapter (server names the LAN database host;
    ' withDash gives 00-11-22-… instead of 001122…).
    Public Function PC_MAC(Optional ByVal server As String = "", Optional ByVal withDash As Boolean = True) As String
        For Each ni As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            Dim b() As Byte = ni.GetPhysicalAddress.GetAddressBytes
            If ni.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up AndAlso b.Length = 6 Then
                Return If(withDash, BitConverter.ToString(b), BitConverter.ToString(b).Replace("-", ""))
            End If
        Next
        Return ""
    End Function

    ' The machine's fixed identity (the system's machine id; the machine name where there is none).
    Public Function PC_DiskSN() As String
        For Each f As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            If File.Exists(f) Then Return Trim(File.ReadAllText(f))
        Next
        Return Environment.MachineName
    End Function

    ' Enter moves the focus on like Tab.
    Public Shared Sub PC_Enter2Tab(ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ' The page at url as text (UTF-8); "" when it cannot be fetched.
    Public Function GetHTMLPage(ByVal url As String) As String
        Try
            Using w As New System.Net.WebClient
                w.Encoding = Encoding.UTF8
                Return w.DownloadString(url)
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    '—— tree views: node Text = name, node Tag = id ——
    ' Builds the tree level by level from sql (its first two columns are id and name), the
    ' children of a node being the rows whose parentField holds its id; root is the top parent id.
    Public Sub TreeView_CreatFromTable(ByVal nodes As TreeNodeCollection, ByVal sql As String, ByVal parentField As String, ByVal root As Object, Optional ByVal conn As String = "0")
        Dim w As String = If(Regex.IsMatch(sql, "\bwhere\b", RegexOptions.IgnoreCase), " and ", " where ")
        Dim t As DataTable = Fill(sql & w & parentField & "=" & root, conn, Nothing).Tables(0)
        For Each r As DataRow In t.Rows
            Dim nd As TreeNode = nodes.Add(r(1) & "")
            nd.Tag = r(0) & ""
            TreeView_CreatFromTable(nd.Nodes, sql, parentField, r(0), conn)
        Next
    End Sub

    ' Writes the tree as <tree><node text="…" tag="…">…</node></tree>.
    Public Sub TreeView2XMLFile(ByVal tv As TreeView, ByVal filename As String)
        Dim doc As New System.Xml.XmlDocument
        doc.AppendChild(doc.CreateElement("tree"))
        AddXmlNodes(doc.DocumentElement, tv.Nodes)
        doc.Save(filename)
    End Sub

    Private Shared Sub AddXmlNodes(ByVal parent As System.Xml.XmlElement, ByVal nodes As TreeNodeCollection)
        For Each nd As TreeNode In nodes
            Dim x As System.Xml.XmlElement = parent.OwnerDocument.CreateElement("node")
            x.SetAttribute("text", nd.Text)
            x.SetAttribute("tag", nd.Tag & "")
            parent.AppendChild(x)
            AddXmlNodes(x, nd.Nodes)
        Next
    End Sub

    ' Fills the tree from a file written by TreeView2XMLFile; clearFirst empties it before.
    Public Shared Sub TreeView_CreatFromXMLFile(ByVal tv As TreeView, ByVal filename As String, Optional ByVal clearFirst As Boolean = True)
        If clearFirst Then tv.Nodes.Clear()
        Dim doc As New System.Xml.XmlDocument
        doc.Load(filename)
        ReadXmlNodes(doc.DocumentElement, tv.Nodes)
    End Sub

    Private Shared Sub ReadXmlNodes(ByVal parent As System.Xml.XmlElement, ByVal nodes As TreeNodeCollection)
        For Each x As System.Xml.XmlElement In parent.SelectNodes("node")
            Dim nd As TreeNode = nodes.Add(x.GetAttribute("text"))
            nd.Tag = x.GetAttribute("tag")
            ReadXmlNodes(x, nd.Nodes)
        Next
    End Sub

    ' The Tags of the nodes, comma-separated ("3,7,9"); allLevels takes the nodes below them too.
    Public Shared Function TreeView_GetValues(ByVal nodes As TreeNodeCollection, Optional ByVal allLevels As Boolean = True) As String
        Dim v As New List(Of String)
        For Each nd As TreeNode In nodes
            v.Add(nd.Tag & "")
            If allLevels AndAlso nd.Nodes.Count > 0 Then v.Add(TreeView_GetValues(nd.Nodes, True))
        Next
        Return Join(v.ToArray, ",")
    End Function
End Class
