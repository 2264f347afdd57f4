' Stand-in for Microsoft Excel (a host program that can't be had), reached as
' Microsoft.Office.Interop.Excel. Only the members the program (and LSFun.DataSet_Pnt) call are here.
' A workbook file is UTF-8 tab-separated text: a line a row, one sheet per file.
' PrintOut sends the sheet's rows to the default printer (System.Drawing.Printing).
' PrintPreview opens a non-modal print preview window of the same pages (its toolbar button
' prints them) and returns at once, so no caller and no test waits on it.

Public Class Application
    Public Property DisplayAlerts As Boolean = True
    Public Property Caption As String = ""
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
        Workbooks.Items.Clear()
    End Sub
End Class

Public Class ApplicationClass
    Inherits Application
End Class

Public Class Workbooks
    Friend ReadOnly Items As New List(Of Workbook)

    Public Function Open(ByVal Filename As String) As Workbook
        Dim wb As New Workbook(Filename)
        Items.Add(wb)
        Return wb
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property FullName As String
    Public ReadOnly Property Worksheets As New Sheets

    Friend Sub New(ByVal path As String)
        FullName = path
        Dim ws As New Worksheet With {.Name = IO.Path.GetFileNameWithoutExtension(path)}
        For Each line As String In File.ReadAllLines(path)
            ws.Data.Add(New List(Of Object)(line.Split(ControlChars.Tab)))
        Next
        Worksheets.Items.Add(ws)
    End Sub

    Public Sub Save()
        Dim ws As Worksheet = Worksheets.Items(0)
        File.WriteAllLines(FullName, ws.Data.Select(Function(r) String.Join(ControlChars.Tab,
            r.Select(Function(v) (CStr(If(v, "")).Replace(ControlChars.Tab, " ").Replace(vbCr, " ").Replace(vbLf, " "))))))
    End Sub

    Public Sub Close()
    End Sub
End Class

Public Class Sheets
    Friend ReadOnly Items As New List(Of Worksheet)

    Public Function Item(ByVal Index As Object) As Worksheet
        Return Items(CInt(Index) - 1)
    End Function
End Class

Public Class Worksheet
    Public Property Name As String = ""
    Friend ReadOnly Data As New List(Of List(Of Object))     ' rows of cell values, 0-based
    Friend ReadOnly Widths As New Dictionary(Of Integer, Double)   ' column -> width in characters

    Public ReadOnly Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
        Get
            Return New Range(Me, RowIndex, ColumnIndex, RowIndex, ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Rows(ByVal RowIndex As Integer) As Range
        Get
            Return New Range(Me, RowIndex, 1, RowIndex, 0)
        End Get
    End Property

    Public ReadOnly Property Columns(ByVal ColumnIndex As Integer) As Range
        Get
            Return New Range(Me, 1, ColumnIndex, 0, ColumnIndex)
        End Get
    End Property

    ' An address such as "A15:D15" or "B2".
    Public ReadOnly Property Range(ByVal Cell1 As String) As Range
        Get
            Dim p() As String = Cell1.ToUpperInvariant().Split(":"c)
            Dim a() As Integer = CellRef(p(0)), b() As Integer = CellRef(p(p.Length - 1))
            Return New Range(Me, a(0), a(1), b(0), b(1))
        End Get
    End Property

    Private Shared Function CellRef(ByVal s As String) As Integer()
        Dim c As Integer = 0, i As Integer = 0
        Do While i < s.Length AndAlso Char.IsLetter(s(i))
            c = c * 26 + AscW(s(i)) - 64
            i += 1
        Loop
        Return {CInt(s.Substring(i)), c}
    End Function

    Friend Function GetCell(ByVal r As Integer, ByVal c As Integer) As Object
        If r > Data.Count OrElse c > Data(r - 1).Count Then Return Nothing
        Return Data(r - 1)(c - 1)
    End Function

    Friend Sub SetCell(ByVal r As Integer, ByVal c As Integer, ByVal v As Object)
        Do While Data.Count < r
            Data.Add(New List(Of Object))
        Loop
        Dim row As List(Of Object) = Data(r - 1)
        Do While row.Count < c
            row.Add("")
        Loop
        row(c - 1) = v
    End Sub

    Public Sub PrintOut()
        Document().Print()
    End Sub

    Public Sub PrintPreview()
        Dim dlg As New PrintPreviewDialog With {.Document = Document(), .Text = Name}
        ' Mono's own print button (the toolbar's first) prints nothing, and the previewed document
        ' stays tied to the preview: the button prints the sheet afresh.
        For Each tb As ToolBar In dlg.Controls.OfType(Of ToolBar)()
            AddHandler tb.ButtonClick, Sub(s, e) If e.Button Is tb.Buttons(0) Then PrintOut()
        Next
        dlg.Show()
    End Sub

    ' The sheet's rows as pages, on rows 14.25 pt high: columns as wide as their set ColumnWidth or
    ' their longest text; a text runs on over the empty cells to its right (as a merged label
    ' does), and the last of those columns widens until it fits. A sheet wider than the page is
    ' printed smaller (10 pt text at full size), as fit-to-width does.
    Private Function Document() As PrintDocument
        Dim rows As List(Of String()) = Data.Select(Function(r) r.Select(Function(v) CStr(If(v, ""))).ToArray()).ToList()
        Dim ncol As Integer = rows.Select(Function(r) r.Length).DefaultIfEmpty(0).Max()
        ' The column after the last one a cell's text may run over.
        Dim spanEnd = Function(r As String(), c As Integer) As Integer
                          Dim c2 As Integer = c + 1
                          Do While c2 <= r.Length AndAlso r(c2 - 1) = ""
                              c2 += 1
                          Loop
                          Return If(c2 > r.Length, ncol + 1, c2)
                      End Function
        Dim pd As New PrintDocument With {.DocumentName = Name}
        Dim nextRow As Integer = 0
        AddHandler pd.BeginPrint, Sub(s, e) nextRow = 0
        AddHandler pd.PrintPage,
            Sub(s As Object, e As PrintPageEventArgs)
                Dim g As Graphics = e.Graphics
                g.PageUnit = GraphicsUnit.Point     ' libgdiplus measures and prints text in points whatever the unit
                Dim m As New RectangleF(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
                Dim f As Font = Nothing, w(ncol) As Single, size As Single = 10.0F
                Do      ' measured again at each smaller size: text does not shrink in proportion
                    f = New Font(FontFamily.GenericSansSerif, size)
                    Dim digit As Single = g.MeasureString("0", f).Width
                    For c As Integer = 1 To ncol
                        w(c) = If(Widths.ContainsKey(c), CSng(Widths(c)) * digit, 4 * digit)
                    Next
                    For Each single1 As Boolean In {True, False}
                        For Each r As String() In rows
                            For c As Integer = 1 To r.Length
                                Dim c2 As Integer = spanEnd(r, c)
                                If r(c - 1) = "" OrElse (c2 = c + 1) <> single1 OrElse (single1 AndAlso Widths.ContainsKey(c)) Then Continue For
                                Dim need As Single = g.MeasureString(r(c - 1), f).Width + digit
                                Dim have As Single = 0
                                For i As Integer = c To c2 - 1
                                    have += w(i)
                                Next
                                If need > have Then w(c2 - 1) += need - have
                            Next
                        Next
                    Next
                    If w.Sum() <= m.Width OrElse size < 4 Then Exit Do
                    size = size * m.Width / w.Sum() - 0.2F
                Loop
                Dim x(ncol + 1) As Single
                x(1) = m.Left
                For c As Integer = 1 To ncol
                    x(c + 1) = x(c) + w(c)
                Next
                Dim rowH As Single = 14.25F
                Dim y As Single = m.Top
                Do While nextRow < rows.Count AndAlso y + rowH <= m.Bottom
                    Dim r As String() = rows(nextRow)
                    For c As Integer = 1 To r.Length
                        ' At a point: libgdiplus prints no text drawn into a rectangle.
                        If r(c - 1) <> "" Then g.DrawString(r(c - 1), f, Brushes.Black, x(c), y)
                    Next
                    y += rowH
                    nextRow += 1
                Loop
                e.HasMorePages = nextRow < rows.Count
            End Sub
        Return pd
    End Function
End Class

' Cells (RowIndex, ColumnIndex) to (RowIndex2, ColumnIndex2), 1-based; a 0 end means the
' whole row or column.
Public Class Range
    Private ReadOnly ws As Worksheet
    Private ReadOnly r1, c1, r2, c2 As Integer

    Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
        ws = sheet : r1 = row1 : c1 = col1 : r2 = row2 : c2 = col2
    End Sub

    Public Property Value As Object
        Get
            Return ws.GetCell(r1, c1)
        End Get
        Set(ByVal v As Object)
            For r As Integer = r1 To r2
                For c As Integer = c1 To c2
                    ws.SetCell(r, c, v)
                Next
            Next
        End Set
    End Property

    Public WriteOnly Property ColumnWidth As Double
        Set(ByVal v As Double)
            ws.Widths(c1) = v
        End Set
    End Property

    ' Inserts blank rows above this range's rows; the rows below move down.
    Public Sub Insert()
        For i As Integer = r1 To Math.Max(r1, r2)
            If r1 <= ws.Data.Count Then ws.Data.Insert(r1 - 1, New List(Of Object))
        Next
    End Sub

    ' Keeps the upper-left value and clears the rest, as a merge does.
    Public Sub Merge()
        Dim v As Object = ws.GetCell(r1, c1)
        Value = ""
        ws.SetCell(r1, c1, v)
    End Sub
End Class
