Imports ESS.Bussines

''' <summary>
''' What the review screen's handlers need and no first-commit file of the class holds: the start
''' (the years, as its sibling frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan starts, then the rounds of
''' the year), the reloads of the majors and of the focused major's candidates that the handlers
''' call, and the handler of "Cập nhật Điểm chuẩn".
''' </summary>
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    Private Sub frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim strSQLSelect As String = "SELECT DISTINCT Nam_tuyen_sinh FROM TS_DotTuyenSinh"
            Dim dtb As DataTable = mclsDM.LoadDanhMuc(strSQLSelect)
            FillCombo(cmbNam_tuyen_sinh, dtb)
            ' Set only after the year combo is filled, so that first fill does not trigger the
            ' handlers; the rounds of the year it shows are then loaded.
            Loader = True
            cmbNam_tuyen_sinh_SelectedIndexChanged(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The rounds of the chosen year (type 1 rounds, as the sibling screen lists them).</summary>
    Private Sub cmbNam_tuyen_sinh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNam_tuyen_sinh.SelectedIndexChanged
        Try
            If Loader = False Then Return
            If cmbNam_tuyen_sinh.Text.Trim = "" Then Return
            Dim Nam_tuyen_sinh As Integer = cmbNam_tuyen_sinh.Text.Trim
            Dim dtb As DataTable = ESSConnect.Connect.SelectTable("SELECT ID_dot_tuyen,Ten_dot FROM TS_DotTuyenSinh WHERE Type=1 AND Nam_tuyen_sinh=@Nam_tuyen_sinh",
                                                                 New SqlClient.SqlParameter("@Nam_tuyen_sinh", Nam_tuyen_sinh))
            FillCombo(cmbDot_tuyen, dtb)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A plan chosen after the round: the round's admission types are listed (the round handler
    ''' skips them while no plan is chosen) and the majors of the chosen type are shown.
    ''' </summary>
    Private Sub cmbPhuong_An_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPhuong_An.SelectedIndexChanged
        If Loader = False Then Return
        If cmbLoai_Tuyen.Items.Count = 0 Then cmbDot_tuyen_SelectedIndexChanged(sender, e)
        cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The round handler lists the round's admission types with Loader off, so the type it leaves
    ''' selected shows no majors: they are shown once that handler is done.
    ''' </summary>
    Private Sub cmbDot_tuyen_NapNganh(sender As Object, e As EventArgs) Handles cmbDot_tuyen.SelectedIndexChanged
        If Loader AndAlso IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)))
    End Sub

    ''' <summary>Shows the majors of the chosen year, round, plan and type again (after a lock, a delete or a save).</summary>
    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(sender As Object, e As EventArgs)
        cmbLoai_Tuyen_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>Shows the candidates admitted on the focused major's quota row, highest total first.</summary>
    Private Sub grvNganh_PhuongAn_SelectionChanged(sender As Object, e As EventArgs) Handles grvNganh_PhuongAn.FocusedRowChanged
        Try
            If Loader = False Then Return
            If grvNganh_PhuongAn.GetFocusedDataRow Is Nothing Then
                grcDanhSachChonThiSinh.DataSource = Nothing
                Return
            End If
            ' For a major with no quota row this is 0, from the isnull in the majors query.
            Dim ID_chi_tieu As Integer = grvNganh_PhuongAn.GetFocusedDataRow.Item("ID_chi_tieu")
            Dim dtb As DataTable = mclsDM.Load_ThiSinh_TrungTuyen_ChiTieu(ID_chi_tieu)
            ' Chon is the tick column of the "Bỏ xác nhận đến nhập học" command.
            dtb.Columns.Add("Chon", GetType(Boolean))
            For dr As Integer = 0 To dtb.Rows.Count - 1
                dtb.Rows(dr).Item("Chon") = False
            Next
            grcDanhSachChonThiSinh.DataSource = dtb.DefaultView
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' "Cập nhật Điểm chuẩn": saves the cutoffs (10-point and 4-point) and the priority-subject flag
    ''' typed into the majors grid into the plan's quota rows; locked rows keep theirs.
    ''' </summary>
    Private Sub btnLuuDiemChuan_Click(sender As Object, e As EventArgs) Handles btnLuuDiemChuan.Click
        Try
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
            Dim Loai_tuyen As Integer = CInt(cmbLoai_Tuyen.SelectedValue)
            Dim Phuong_an As Integer = CInt(cmbPhuong_An.Text.Trim)
            grvNganh_PhuongAn.CloseEditor()
            grvNganh_PhuongAn.UpdateCurrentRow()
            Dim dtgrNganh_PhuongAn As DataView = grvNganh_PhuongAn.DataSource
            If dtgrNganh_PhuongAn Is Nothing Then Exit Sub
            For i As Integer = 0 To dtgrNganh_PhuongAn.Count - 1
                Dim drv As DataRowView = dtgrNganh_PhuongAn.Item(i)
                If Not IsDBNull(drv("Lock")) AndAlso CBool(drv("Lock")) Then Continue For
                mclsDM.CapNhat_DiemChuan_LoaiTuyen(CInt(drv("ID_chi_tieu")), drv("Ma_nganh").ToString.Trim, Phuong_an, Dot_tuyen, Loai_tuyen,
                                                   drv("Diem_chuan"), drv("Diem_chuan_thang4"), Not IsDBNull(drv("Fix_MonUuTien")) AndAlso CBool(drv("Fix_MonUuTien")))
            Next
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
            Thongbao("Cập nhật thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
