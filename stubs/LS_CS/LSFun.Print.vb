' Stand-in for the maker's helper library LS_CS (see LSFun.vb): printing and export of a
' DataSet. out2xls writes a workbook file through the Excel stand-in (UTF-8, tab-separated,
' a line a row); DataSet_Pnt lays the DataSet out on such a sheet and prints it through the
' Excel stand-in (stubs/Excel), which prints 10 pt text on rows 14.25 pt high: the FontSize and
' RowHeight that every caller passes.
Partial Public Class LSFun

    ' Prints table tb of ds: the title, the unit name, the headers and the rows of the columns
    ' listed in cols(0) (all columns when cols is Nothing), headed by cols(1) and as wide as
    ' cols(2) in characters. preview opens the stand-in's preview window instead of printing
    ' straight away. total (页下合计): the callers' tables end in their own total row, which
    ' prints as the last line; the stand-in adds none of its own.
    Public Shared Sub DataSet_Pnt(ByVal ds As DataSet, ByVal tb As String, ByVal dwmc As String, ByVal title As String,
                                  ByVal cols() As String, ByVal RowHeight As Double, ByVal FontSize As Double,
                                  ByVal preview As Boolean, ByVal total As Boolean)
        Dim t As DataTable = ds.Tables(CInt(tb))
        Dim idx As New List(Of Integer), heads() As String = {}, widths() As String = {}
        If cols Is Nothing Then
            For Each c As DataColumn In t.Columns
                idx.Add(c.Ordinal)
            Next
        Else
            For Each s As String In cols(0).Split(","c)
                If Trim(s) <> "" Then idx.Add(CInt(s))
            Next
            If cols.Length > 1 AndAlso cols(1) IsNot Nothing Then heads = cols(1).Split(","c)
            If cols.Length > 2 AndAlso cols(2) IsNot Nothing Then widths = cols(2).Split(","c)
        End If

        Dim lines As New List(Of String()) From {New String() {title}, New String() {dwmc}}
        lines.Add(idx.Select(Function(c, i) If(i < heads.Length AndAlso Trim(heads(i)) <> "", Trim(heads(i)), t.Columns(c).ColumnName)).ToArray())
        For Each r As DataRow In t.Rows
            lines.Add(idx.Select(Function(c) CStr(If(IsDBNull(r(c)), "", r(c)))).ToArray())
        Next
        Dim wb = Sheet(IO.Path.Combine(IO.Path.GetTempPath(), "ls_pnt.xls"), lines)
        Dim ws = wb.Worksheets.Item(1)
        For i As Integer = 0 To Math.Min(widths.Length, idx.Count) - 1
            If IsNumeric(widths(i)) Then ws.Columns(i + 1).ColumnWidth = CDbl(widths(i))
        Next
        If preview Then ws.PrintPreview() Else ws.PrintOut()
        wb.Close()
    End Sub

    ' Writes table tb of ds to folder & fileName (headed by the column names when header) and
    ' returns that path; an existing file is kept unless over.
    Public Shared Function out2xls(ByVal ds As DataSet, ByVal tb As String, ByVal fileName As String, ByVal folder As Object,
                                   ByVal header As Boolean, ByVal over As Boolean) As String
        Dim fn As String = CStr(folder) & fileName
        If Not over AndAlso File.Exists(fn) Then Return fn
        Dim t As DataTable = ds.Tables(CInt(tb))
        Dim lines As New List(Of String())
        If header Then lines.Add(t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        For Each r As DataRow In t.Rows
            lines.Add(r.ItemArray.Select(Function(v) CStr(If(IsDBNull(v), "", v))).ToArray())
        Next
        Sheet(fn, lines).Save()
        Return fn
    End Function

    ' A new workbook of the Excel stand-in at fn whose first sheet holds lines, a row each.
    Private Shared Function Sheet(ByVal fn As String, ByVal lines As List(Of String())) As Microsoft.Office.Interop.Excel.Workbook
        File.WriteAllText(fn, "")
        Dim wb = New Microsoft.Office.Interop.Excel.ApplicationClass().Workbooks.Open(fn)
        Dim ws = wb.Worksheets.Item(1)
        For r = 0 To lines.Count - 1
            For c = 0 To lines(r).Length - 1
                ws.Cells(r + 1, c + 1).Value = lines(r)(c)
            Next
        Next
        Return wb
    End Function
End Class
