' Prints or previews a DataGridView as a ruled table under a centered title, spreading rows over
' as many pages as needed. Each print starts with BeginPrint resetting the shared page number and
' row cursor. On page one only, the PrintPage handler then measures each visible column's widest
' header or cell text, shrinks all columns by one common percentage until they fit the margin
' width, and derives a row height from that percentage. Each page draws the header row, then draws
' rows from the cursor down to the bottom margin, and asks for another page while rows remain. The
' grid must be assigned before Print or PrintPreview.
Imports System.Drawing.Printing


Public Class previewgrid

    Private WithEvents ToolStripButton1 As New ToolStripButton
    Private WithEvents ToolStripButton2 As New ToolStripButton
    Private WithEvents ToolStripButton3 As New ToolStripButton
    Private WithEvents ToolStripButton4 As New ToolStripButton
    Private WithEvents PrintDocument1 As New PrintDocument
    Private WithEvents PageSetupDialog1 As New PageSetupDialog
    Private WithEvents FontDialog1 As New FontDialog
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog

    'The DataGridView to preview or print
    Private DGV As DataGridView

    'The title of printed grid
    Private strTitle As String

    'ToolStrip Button Display Style
    Private tsiDisplayStyle As ToolStripItemDisplayStyle = ToolStripItemDisplayStyle.Image

    'ToolStrip Button Relation
    Private tirTextImageRelation As TextImageRelation = TextImageRelation.ImageAboveText

    'Coefficient of increase of width
    Private wInc As Single = 5

    'Coefficient of increase of height
    Private hInc As Single = 5

    ''' <summary>
    ''' Top of the header row, just below the band reserved for the title.
    ''' </summary>
    Private MainStartHeigth As Single

    ''' <summary>
    ''' Vertical drawing cursor, moved down one row height per drawn row.
    ''' </summary>
    Private StartHeigth As Single

    ''' <summary>
    ''' Horizontal drawing cursor; after a row it marks the table's right edge.
    ''' </summary>
    Private StartPos As Single
    Private PrintFont As New Font("arial", 16)


    'Array that contain the columns width
    Private ColumnsWidth() As Single
    ''' <summary>
    ''' Unscaled measured widths, indexed like the grid's columns.
    ''' </summary>
    Private orgColumnsWidth() As Single
    'Contain the row heigth
    Private RowHeigth As Single

    ''' <summary>
    ''' Shared by every instance; only page one measures the columns and draws the title.
    ''' </summary>
    Private Shared pNo As Integer = 1

    ''' <summary>
    ''' Index of the next grid row to print, shared by every instance and carried from page to page.
    ''' </summary>
    Private Shared hi As Integer = 0

    Sub New()
        AddHandler PrintDocument1.PrintPage, AddressOf pd_PrintMain
    End Sub

    Public Property MyDataGridView() As DataGridView
        Get
            Return DGV
        End Get
        Set(ByVal value As DataGridView)
            DGV = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal value As String)
            strTitle = value
        End Set
    End Property


    ''' <summary>
    ''' Sizes both arrays to the full column count so their indexes match the grid columns, and
    ''' hidden columns keep width 0. orgColumnsWidth takes the widest of the header text and any
    ''' non-null cell text in PrintFont. RowHeigth ends as the text height of the last visible
    ''' header. The grid widths copied into ColumnsWidth are later replaced by GetFitWidthOfColumn.
    ''' </summary>
    Private Sub GetLargestWidthOfColumn(ByVal g As Graphics)

        ReDim ColumnsWidth(DGV.Columns.Count - 1)
        ReDim orgColumnsWidth(DGV.Columns.Count - 1)
        Dim j As Integer

        For j = 0 To DGV.Columns.Count - 1

            If DGV.Columns(j).Visible = False Then
                Continue For
            End If
            ColumnsWidth(j) = DGV.Columns(j).Width
        Next

        Dim i As Integer
        For i = 0 To DGV.Columns.Count - 1
            If DGV.Columns(i).Visible = False Then
                Continue For
            End If
            Dim c As DataGridViewColumn = DGV.Columns(i)
            Dim size As SizeF = g.MeasureString(c.HeaderText, PrintFont)

            orgColumnsWidth(i) = size.Width

            ' Height of row	
            RowHeigth = size.Height

            Dim rc As System.Windows.Forms.DataGridViewRow
            For j = 0 To DGV.Rows.Count - 1
                rc = DGV.Rows(j)

                If rc.Cells(i).Value IsNot Nothing AndAlso Not IsDBNull(rc.Cells(i).Value) Then

                    size = g.MeasureString(rc.Cells(i).Value.ToString(), PrintFont)
                    If orgColumnsWidth(i) < size.Width Then
                        orgColumnsWidth(i) = size.Width
                    End If
                End If
            Next

        Next
    End Sub


    ''' <summary>
    ''' Tries scales from 100 down to 1 percent and returns the first one whose columns, each padded
    ''' by wInc, fit pWidth, or 1 when none fits. With widths {200, 300}, wInc 5 and pWidth 400,
    ''' scale 78 gives 156 + 234 + 10 = 400 and is returned.
    ''' </summary>
    Private Function GetFitWidthOfColumn(ByVal pWidth As Single) As Integer
        Dim iScaleCols As Integer
        Dim ncols As Integer = orgColumnsWidth.Length

        For iScaleCols = 100 To 1 Step -1
            Dim TotalWidth As Single = 0.0F

            ' Every column, hidden ones too, adds wInc to the total.
            For ic = 0 To ncols - 1

                ColumnsWidth(ic) = orgColumnsWidth(ic) * iScaleCols / 100
                TotalWidth = TotalWidth + orgColumnsWidth(ic) * iScaleCols / 100 + wInc

            Next

            If TotalWidth <= pWidth Then
                'DataGridView fits in one paper 
                Exit For
            End If
        Next

        ' When no scale fits, the loop ends at 0, so 1 is returned and ColumnsWidth keeps the 1
        ' percent widths.
        Return Math.Max(iScaleCols, 1)
    End Function


    ''' <summary>
    ''' Multiplies the text height by the whole part of 100/pScale + 1 and adds hInc, so narrower
    ''' columns get taller rows for wrapped text. With RowHeigth 20 and scale 78, Fix(2.28) = 2
    ''' gives 45; with scale 40, Fix(3.5) = 3 gives 65. RowHeigth is measured again before each
    ''' call, so the factor does not compound between prints.
    ''' </summary>
    Private Sub GetFitHeightOfRow(ByVal pScale As Integer)
        RowHeigth = CSng(RowHeigth * Fix(100 / pScale + 1) + hInc)
    End Sub

    ' Each print or preview starts at the first row and measures again.
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        pNo = 1
        hi = 0
    End Sub

    Private Sub pd_PrintMain(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics

        If pNo = 1 Then
            GetLargestWidthOfColumn(g)
            ' Measuring only on page one keeps widths and row height the same on every page; a
            ' font picked later applies from the next print.
            GetFitHeightOfRow(GetFitWidthOfColumn(e.MarginBounds.Width))
        End If

        ' Print Main Title

        Dim sizeText As SizeF = e.Graphics.MeasureString(Title, New Font("宋体", 30, FontStyle.Bold)) '画大标题的边界
        ' The title band is reserved on every page, though the title is drawn only on page one.
        MainStartHeigth = sizeText.Height + e.MarginBounds.Top
        StartHeigth = MainStartHeigth

        StartPos = e.MarginBounds.Left()
     
        Dim i As Integer
        For i = 0 To DGV.Columns.Count - 1


            If DGV.Columns(i).Visible = False Then
                Continue For
            End If
            Dim c As DataGridViewColumn = DGV.Columns(i)
            Dim size As New SizeF 'System.Drawing.SizeF

            '根据指定宽度 换行 计算所需要的高度
            size = e.Graphics.MeasureString(c.HeaderText, PrintFont, ColumnsWidth(i))
            e.Graphics.DrawString(c.HeaderText, PrintFont, System.Drawing.Brushes.Black, New RectangleF(StartPos + wInc, StartHeigth + hInc, ColumnsWidth(i) - wInc, RowHeigth - hInc))

            ' Draw line before cell
            g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + ColumnsWidth(i), StartHeigth)

            ' Draws vertical line before cell
            g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)

            ' Moving to the next position
            StartPos = StartPos + ColumnsWidth(i)

        Next

        StartHeigth = StartHeigth + RowHeigth

        ' A row starts whenever its top is above the bottom margin and rows remain; hi carries
        ' over to the next page.
        While hi < DGV.Rows.Count And StartHeigth < e.MarginBounds.Bottom()

            StartPos = e.MarginBounds.Left()
            Dim j As Integer = 0
            For i = 0 To DGV.Columns.Count - 1

                If DGV.Columns(i).Visible = False Then
                    Continue For
                End If
                Dim width As Single = ColumnsWidth(i)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos + width, StartHeigth)
                g.DrawLine(Pens.Black, StartPos, StartHeigth, StartPos, StartHeigth + RowHeigth)

                StartPos += width
                ' The cell value is converted to text for DrawString; any exception is shown in a
                ' message box and printing goes on with the next cell.
                Try

                    If Not IsDBNull(DGV.Rows(hi).Cells(i).Value) Then

                        e.Graphics.DrawString(DGV.Rows(hi).Cells(i).Value, PrintFont, System.Drawing.Brushes.Black, New RectangleF(StartPos - width + 2, StartHeigth + 3, width + 2, RowHeigth))
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Next

            StartHeigth += RowHeigth
            hi += 1

           
        End While

        ' StartPos minus the left margin is now the table width. When the 30 point title is wider,
        ' sizes from 30 down to 1 are tried and the first narrower one is used; if none fits, no
        ' title is drawn. The y value (MainStartHeigth + top - height) / 2 puts a 30 point title
        ' at the top margin and centers smaller titles in the band.
        If pNo = 1 Then
            If StartPos - e.MarginBounds.Left() < sizeText.Width Then
                For i = 30 To 1 Step -1
                    sizeText = e.Graphics.MeasureString(Title, New Font("宋体", i, FontStyle.Bold))
                    If sizeText.Width < StartPos - e.MarginBounds.Left() Then

                        e.Graphics.DrawString(Title, New Font("宋体", i, FontStyle.Bold), System.Drawing.Brushes.Black, (StartPos - e.MarginBounds.Left() - sizeText.Width) / 2 + e.MarginBounds.Left(), (MainStartHeigth + e.MarginBounds.Top - sizeText.Height) / 2)
                        Exit For
                    End If
                Next
            Else
                e.Graphics.DrawString(Title, New Font("宋体", 30, FontStyle.Bold), System.Drawing.Brushes.Black, (StartPos - e.MarginBounds.Left() - sizeText.Width) / 2 + e.MarginBounds.Left(), (MainStartHeigth + e.MarginBounds.Top - sizeText.Height) / 2)
            End If
        End If

        ' Closes the table with its bottom line and its right edge, drawn from the top of the
        ' header row.
        g.DrawLine(Pens.Black, e.MarginBounds.Left(), StartHeigth, StartPos, StartHeigth)

        g.DrawLine(Pens.Black, StartPos, MainStartHeigth, StartPos, StartHeigth)

        ' The row loop stops with rows left only when StartHeigth has reached the bottom margin,
        ' so another page is requested exactly in that case.
        If StartHeigth + RowHeigth > e.MarginBounds.Bottom() And hi < DGV.Rows.Count Then
            e.HasMorePages = True

            pNo += 1

            StartPos = e.MarginBounds.Left()
            StartHeigth = e.MarginBounds.Top()
        Else
            e.HasMorePages = False
        End If
        ' Resetting after the last row lets the next print start over from the first row.
        If hi >= DGV.Rows.Count Then
            hi = 0
            pNo = 1
        End If

    End Sub

    Sub PageSetup()
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
        ' The dialog's settings are copied back whether it closed with OK or Cancel.
        PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings()
    End Sub

    Sub PrintPreview()
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Sub PrintPreviewFont()
        ' The font changes only when the dialog returns OK.
        If FontDialog1.ShowDialog() = DialogResult.OK Then PrintFont = FontDialog1.Font()
    End Sub

    Sub Print()
        ' Raises BeginPrint, then PrintPage once for each page.
        PrintDocument1.Print()
    End Sub
End Class
