Imports ESS.Bussines

''' <summary>
''' Sets the minimum marks of the priority subjects of a major's subject combinations (the
''' cutoff run admits a candidate of a major whose "Tiêu chí Môn Ưu tiên" is ticked only when the
''' candidate reaches them). Opened by the review screen's "Điểm môn ưu tiên" with the rows of
''' DanhMuc_Bussines.Load_ToHopMon_DiemUuTien_BLL for the focused major.
''' </summary>
Public Class frmESS_TuyenSinh_ThietLapMonUuTien
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are created as the fields initialize, before the constructor body runs, so
    ''' the constructor only wires and adds them; the anchors stretch the grid and keep both buttons
    ''' at the bottom right on resize.
    ''' </summary>
    Friend WithEvents grcToHopMon As New DevExpress.XtraGrid.GridControl With {.Name = "grcToHopMon", .Location = New Point(8, 8), .Size = New Size(784, 300), .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents grvToHopMon As New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "grvToHopMon"}
    Friend WithEvents cmdCapNhat As New Button With {.Name = "cmdCapNhat", .Text = "Cập nhật", .Location = New Point(582, 318), .Size = New Size(100, 30), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents btnThoat As New Button With {.Name = "btnThoat", .Text = "Thoát", .Location = New Point(692, 318), .Size = New Size(100, 30), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}

    Private ReadOnly mclsDM As New DanhMuc_Bussines
    ''' <summary>
    ''' The caller's table is kept and bound as it is, so grid edits land in its rows, and the
    ''' caller sees them even if they are never saved.
    ''' </summary>
    Private ReadOnly mdtToHopMon As DataTable

    ''' <summary>
    ''' The layout is built entirely in code; of the six columns, only the two minimum-mark columns
    ''' accept edits.
    ''' </summary>
    Public Sub New(ByVal dtToHopMon As DataTable)
        mdtToHopMon = dtToHopMon
        Me.Name = "frmESS_TuyenSinh_ThietLapMonUuTien"
        Me.Text = "THIẾT LẬP ĐIỂM MÔN ƯU TIÊN"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ClientSize = New Size(800, 356)
        grcToHopMon.MainView = grvToHopMon
        grvToHopMon.OptionsView.ShowGroupPanel = False
        AddColumn("Ma_to_hop", "Mã tổ hợp", False)
        AddColumn("To_hop_mon", "Tổ hợp môn", False)
        AddColumn("Mon_uu_tien1", "Môn ưu tiên 1", False)
        AddColumn("Diem_Mon_UuTien1", "Điểm tối thiểu môn 1", True)
        AddColumn("Mon_uu_tien2", "Môn ưu tiên 2", False)
        AddColumn("Diem_Mon_UuTien2", "Điểm tối thiểu môn 2", True)
        Me.Controls.AddRange(New Control() {grcToHopMon, cmdCapNhat, btnThoat})
        ' Pressing Esc has the same effect as clicking btnThoat.
        Me.CancelButton = btnThoat
    End Sub

    Private Sub AddColumn(ByVal FieldName As String, ByVal Caption As String, ByVal AllowEdit As Boolean)
        Dim col As New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = FieldName, .Caption = Caption, .Name = "col" & FieldName, .Visible = True}
        col.OptionsColumn.AllowEdit = AllowEdit
        grvToHopMon.Columns.Add(col)
        ' The visible index follows the order of the calls, so Ma_to_hop shows at 0 and
        ' Diem_Mon_UuTien2 at 5.
        col.VisibleIndex = grvToHopMon.Columns.Count - 1
    End Sub

    Private Sub frmESS_TuyenSinh_ThietLapMonUuTien_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With no table, the grid stays empty and the save does nothing.
        If mdtToHopMon IsNot Nothing Then grcToHopMon.DataSource = mdtToHopMon.DefaultView
    End Sub

    ''' <summary>Saves the minimum marks of every combination listed.</summary>
    Private Sub cmdCapNhat_Click(sender As Object, e As EventArgs) Handles cmdCapNhat.Click
        Try
            ' Committing the open editor and the current row first puts the last typed mark into
            ' its DataRow; without these two calls, that mark would be missed by the save.
            grvToHopMon.CloseEditor()
            grvToHopMon.UpdateCurrentRow()
            ' An empty or missing table ends the save silently, with no message.
            If mdtToHopMon Is Nothing OrElse mdtToHopMon.Rows.Count = 0 Then Exit Sub
            For Each dr As DataRow In mdtToHopMon.Rows
                ' Every row is sent, edited or not, and each mark is passed as its raw value, so
                ' an empty cell goes through as DBNull; if one row throws, the loop stops and only
                ' the rows already sent have been saved.
                mclsDM.CapNhat_DiemMonUuTien(CInt(dr("ID")), dr("Diem_Mon_UuTien1"), dr("Diem_Mon_UuTien2"))
            Next
            Thongbao("Cập nhật thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

End Class
