' The periods-per-week dialog: the grid set-up its Load calls (its other code is in frmKeHoachMonChiTiet.vb).
Partial Public Class frmKeHoachMonChiTietXepTiet
    Inherits System.Windows.Forms.Form

    ''' <summary>Sets the grid up for typing the periods per week: one cell at a time, edited on entry.</summary>
    Private Sub SetUpDataGridView(ByVal grdView As DataGridView)
        grdView.AutoGenerateColumns = False
        grdView.AllowUserToAddRows = False
        grdView.AllowUserToDeleteRows = False
        grdView.AllowUserToResizeRows = False
        grdView.MultiSelect = False
        grdView.SelectionMode = DataGridViewSelectionMode.CellSelect
        grdView.EditMode = DataGridViewEditMode.EditOnEnter
        grdView.BackgroundColor = Color.White
        grdView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdView.ColumnHeadersDefaultCellStyle.Font = New Font(grdView.Font, FontStyle.Bold)
    End Sub
End Class
