' Stand-in for the maker's LSDataGridView control library (not served by any registry):
' the screens only place it as a grid, so it is a plain DataGridView.
Public Class LSDataGridView
    Inherits System.Windows.Forms.DataGridView
End Class
