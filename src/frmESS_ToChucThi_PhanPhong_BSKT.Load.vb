Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports ESSConnect

''' <summary>
''' What the screen needs before its commands can run and no file holds: it fills the system, year,
''' round and exam-round boxes, the subject-group list of the chosen round and exam round, and the
''' exam-type and invigilator look-ups; it saves a group's exam type as it changes, and opens the
''' subject menu (PopupMenu1) and the room menu (PopupMenu2) on a right click.
''' </summary>
Partial Public Class frmESS_ToChucThi_PhanPhong_BSKT
    Inherits System.Windows.Forms.Form

    Private Loader As Boolean = False

    Private Sub frmESS_ToChucThi_PhanPhong_BSKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FillCombo(cmbID_he, Connect.SelectTable("SELECT ID_he, Ten_he FROM dmHe ORDER BY ID_he"))
            FillComboNam(cmbNam_tuyen_sinh)
            lueHinhThucThi.DataSource = Connect.SelectTable("SELECT ID_hinh_thuc, Ten_hinh_thuc FROM dmHinhThucThi ORDER BY ID_hinh_thuc")
            lueGiao_vien.DataSource = Connect.SelectTable("SELECT ID_cb, Ma_cb, Ho_ten FROM PLAN_GiaoVien ORDER BY Ho_ten")
            If cmbDot_thi.SelectedIndex < 0 AndAlso cmbDot_thi.Items.Count > 0 Then cmbDot_thi.SelectedIndex = 0
            Loader = True
            LoadDotTuyen()
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>The rounds of the chosen system and year.</summary>
    Private Sub LoadDotTuyen()
        If Not Loader Then Exit Sub
        Loader = False
        Try
            FillComboDotTuyen(cmbID_dot_tuyen, cmbID_he, cmbNam_tuyen_sinh)
        Finally
            Loader = True
        End Try
        LoadDanhSachMon()
    End Sub

    ''' <summary>
    ''' The subject groups planned for the round and exam round (BSKT_DotThi_DuKienMoPhong with its
    ''' BSKT_DotThi_Mon row), with their candidates: Tong_so counts the eligible candidates of the
    ''' group's major who are in a class of the subject, as the automatic split places them.
    ''' </summary>
    Private Sub LoadDanhSachMon()
        If Not Loader Then Exit Sub
        Try
            grcDanhSachPhong.DataSource = Nothing
            If cmbID_dot_tuyen.SelectedValue Is Nothing OrElse Not IsNumeric(cmbDot_thi.Text) Then
                grcDanhSach.DataSource = Nothing
                Exit Sub
            End If
            Dim sPhong As String = "FROM BSKT_DotThi_ThiSinh t JOIN BSKT_DotThi_Phong p ON p.ID_dot_thi_phong = t.ID_dot_thi_phong" &
                " WHERE p.ID_dot_tuyen = a.ID_dot_tuyen AND p.Dot_thi = a.Dot_thi AND p.ID_mon = a.ID_mon AND p.[Group] = a.[Group]"
            Dim dt As DataTable = Connect.SelectTable("SELECT CONVERT(BIT,0) AS Chon, ROW_NUMBER() OVER (ORDER BY b.Ky_hieu, a.[Group], a.ID_dot_thi_du_kien) AS TT," &
                " b.Ky_hieu, b.Ten_mon, cn.Chuyen_nganh, m.So_tin_chi, a.ID_hinh_thuc_thi," &
                " (SELECT MIN(dbo.FormatTimeSpanString(p.Gio_bat_dau_code)) FROM BSKT_DotThi_Phong p WHERE p.ID_dot_tuyen = a.ID_dot_tuyen AND p.Dot_thi = a.Dot_thi AND p.ID_mon = a.ID_mon AND p.[Group] = a.[Group]) AS Gio_thi," &
                " a.So_luong_phong, a.Si_so_max," &
                " (SELECT COUNT(*) FROM TS_HoSoThiSinh_ChuyenNganh tb" &
                "   JOIN TS_HoSoThiSinh tc ON tc.ID_thi_sinh = tb.ID_thi_sinh AND tc.TS_DotTuyenSinh_ID = m.ID_dot_tuyen" &
                "   JOIN BSKT_Mon td ON td.ID_mon = m.ID_mon AND td.ID_dot_tuyen = m.ID_dot_tuyen" &
                "   JOIN BSKT_Lop te ON te.ID_mon_bskt = td.ID_mon_bskt" &
                "   JOIN BSKT_DanhSachLop tf ON tf.ID_lop_bskt = te.ID_lop_bskt AND tf.ID_thi_sinh = tc.ID_thi_sinh" &
                "   WHERE tb.ID_chuyen_nganh = m.ID_chuyen_nganh AND tb.KhongDu_DKDT = 0) AS Tong_so," &
                " (SELECT COUNT(*) " & sPhong & ") AS So_luong_sv_da_chia_phong," &
                " (SELECT COUNT(*) " & sPhong & " AND ISNULL(t.SBD, '') = '') AS So_luong_sv_chua_lap_sbd," &
                " CONVERT(BIT, ISNULL(a.isGen, 0)) AS isGen, a.ID_dot_tuyen, a.Dot_thi, a.ID_mon, a.[Group], a.ID_dot_thi_du_kien" &
                " FROM BSKT_DotThi_DuKienMoPhong a" &
                " JOIN BSKT_DotThi_Mon m ON m.ID_dot_tuyen = a.ID_dot_tuyen AND m.Dot_thi = a.Dot_thi AND m.ID_mon = a.ID_mon AND m.[Group] = a.[Group]" &
                " JOIN dmMonHoc b ON b.ID_mon = a.ID_mon" &
                " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = m.ID_chuyen_nganh" &
                " WHERE a.ID_dot_tuyen = @ID_dot_tuyen AND a.Dot_thi = @Dot_thi ORDER BY TT",
                New SqlParameter("@ID_dot_tuyen", CInt(cmbID_dot_tuyen.SelectedValue)), New SqlParameter("@Dot_thi", CInt(cmbDot_thi.Text)))
            dt.Columns.Add("So_luong_sv_chua_chia_phong", GetType(Integer))
            For Each dr As DataRow In dt.Rows
                dr("So_luong_sv_chua_chia_phong") = CInt(dr("Tong_so")) - CInt(dr("So_luong_sv_da_chia_phong"))
            Next
            dt.AcceptChanges()
            grcDanhSach.DataSource = dt
            grvDanhSach_FocusedRowChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmbID_he_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_he.SelectedIndexChanged, cmbNam_tuyen_sinh.SelectedIndexChanged
        LoadDotTuyen()
    End Sub

    Private Sub cmbID_dot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_dot_tuyen.SelectedIndexChanged, cmbDot_thi.SelectedIndexChanged
        LoadDanhSachMon()
    End Sub

    ''' <summary>A group's exam type (the look-up column) is saved as it changes.</summary>
    Private Sub grvDanhSach_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles grvDanhSach.CellValueChanged
        Try
            If e.Column Is Nothing OrElse e.Column.FieldName <> "ID_hinh_thuc_thi" Then Exit Sub
            Connect.Execute("UPDATE BSKT_DotThi_DuKienMoPhong SET ID_hinh_thuc_thi = @ID_hinh_thuc_thi WHERE ID_dot_thi_du_kien = @ID_dot_thi_du_kien",
                            New SqlParameter("@ID_hinh_thuc_thi", If(e.Value Is Nothing OrElse IsDBNull(e.Value), DBNull.Value, CObj(CInt(e.Value)))),
                            New SqlParameter("@ID_dot_thi_du_kien", CInt(grvDanhSach.GetRowCellValue(e.RowHandle, "ID_dot_thi_du_kien"))))
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub grvDanhSach_MouseUp(sender As Object, e As MouseEventArgs) Handles grvDanhSach.MouseUp
        If e.Button = MouseButtons.Right Then PopupMenu1.ShowPopup(Control.MousePosition)
    End Sub

    Private Sub grvDanhSachPhong_MouseUp(sender As Object, e As MouseEventArgs) Handles grvDanhSachPhong.MouseUp
        If e.Button = MouseButtons.Right Then PopupMenu2.ShowPopup(Control.MousePosition)
    End Sub
End Class
