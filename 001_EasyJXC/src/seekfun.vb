''' <summary>
''' Shared by the query screens (seek_dj1, seek_xs, seek_dj2, seek_dj3, seek_yg, seek_cwzk, show_dj):
''' parameterised reads, the store and month filters, the total row, print and export of a grid.
''' </summary>
Module seekfun
    ' Runs sql with its values p bound to @p0, @p1, … and returns the table.
    Friend Function seekdt(ByVal sql As String, ByVal ParamArray p() As Object) As DataTable
        Return lstool.DataSet_Create(sql, "0", p).Tables(0)
    End Function

    ' Adds v to the values p and returns its name in the SQL (@p0, @p1, …).
    Friend Function par(ByVal p As List(Of Object), ByVal v As Object) As String
        p.Add(v)
        Return "@p" & (p.Count - 1)
    End Function

    ' A value as a number, 0 for DBNull.
    Friend Function nz(ByVal v As Object) As Double
        Return IIf(IsDBNull(v), 0, v)
    End Function

    ' The store list as seek_wlz binds it: every store and a blank (all) entry for _syswd, else the user's own store.
    Friend Sub bindwd(ByVal cb As ComboBox)
        If _syswd Then
            lstool.ComboBox_Bind_Data(cb, "select mc,dm from wd where zl=0 order by dm", True, "0")
        Else
            lstool.ComboBox_Bind_Data(cb, "select mc,dm from wd where zl=0 and dm=@p0", False, "0", {_userwd})
        End If
        If cb.Items.Count > 0 Then cb.SelectedIndex = 0
    End Sub

    ' 全年 then the months 1 to 12; the current month is chosen. The index is the month (0 = the whole year).
    Friend Sub bindmonth(ByVal cb As ComboBox)
        cb.Items.Add("全年")
        For i As Integer = 1 To 12
            cb.Items.Add(i & "月")
        Next
        cb.SelectedIndex = Val(_mm)
    End Sub

    ' Appends a total row (label in column lbl, sums of the columns named in cols) when t has rows, then binds t to g.
    Friend Function gridsum(ByVal g As DataGridView, ByVal t As DataTable, ByVal lbl As String, ByVal cols As String) As DataTable
        If t.Rows.Count > 0 Then
            Dim r As DataRow = t.NewRow
            For Each c As String In cols.Split(","c)
                Dim s As Double = 0
                For Each x As DataRow In t.Rows
                    s += nz(x(c))
                Next
                r(c) = s
            Next
            r(lbl) = "===  合 计  ==="
            t.Rows.Add(r)
        End If
        ' The number columns are right-aligned (and the numbers widened) whenever the grid makes its columns (a form not yet shown makes them later).
        RemoveHandler g.DataBindingComplete, AddressOf alignnum
        AddHandler g.DataBindingComplete, AddressOf alignnum
        g.DataSource = t
        alignnum(g, Nothing)
        Return t
    End Function

    Private Sub alignnum(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs)
        For Each c As DataGridViewColumn In CType(sender, DataGridView).Columns
            If c.Name.EndsWith("编号") Then c.Width = 120
            If c.ValueType IsNot Nothing AndAlso Type.GetTypeCode(c.ValueType) >= TypeCode.Int16 AndAlso Type.GetTypeCode(c.ValueType) <= TypeCode.Decimal Then
                c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next
    End Sub

    ' Print of the grid's table, as seek_wlz prints.
    Friend Sub pntgrid(ByVal g As DataGridView, ByVal title As String)
        Dim t As DataTable = g.DataSource
        If t Is Nothing Then Exit Sub
        lstool.DataSet_Pnt(t.DataSet, "0", _dw(1), title, Nothing, 14.25D, 10, _PrintPreview, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

    ' Export of the grid's table, as seek_wlz exports.
    Friend Sub xlsgrid(ByVal g As DataGridView, ByVal title As String)
        Dim t As DataTable = g.DataSource
        If t Is Nothing Then Exit Sub
        lstool.out2xls(t.DataSet, "0", "导出_" & title & ".xls", _tmpps, True, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub
End Module
