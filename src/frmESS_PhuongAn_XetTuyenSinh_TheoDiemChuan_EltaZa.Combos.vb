' Responds to combo changes: picking a round reloads the admission types offered in that round,
' and picking an admission type loads every major of that type into the grid, with any plan data
' saved for the chosen round and plan. The shared Loader flag gates both handlers. The round
' handler clears it while refilling the type list, so the type handler skips its query mid-fill,
' then sets it again, also on error.
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    Private Sub cmbLoai_Tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoai_Tuyen.SelectedIndexChanged
        Try
            If Loader Then
                ' The grid is reloaded only when round, year, plan and admission type are all filled in.
                If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
                Dim nam As Integer = 0, Phuong_An As Integer = 0, Dot_tuyen As Integer = 0
                Dot_tuyen = cmbDot_tuyen.SelectedValue
                If cmbPhuong_An.Text.Trim <> "" Then
                    ' The plan text is implicitly converted to Integer, so non-numeric text throws
                    ' and is reported by the Catch block.
                    Phuong_An = cmbPhuong_An.Text
                End If
                If cmbNam_tuyen_sinh.Text.Trim <> "" Then
                    nam = cmbNam_tuyen_sinh.Text.Trim
                End If
                ' The LEFT JOIN keeps majors with no saved row for this type, plan and round, and
                ' for those majors ID_chi_tieu and Fix_MonUuTien come back as 0.
                Dim SQL As String = "SELECT isnull(b.ID_chi_tieu,0) ID_chi_tieu,a.Ma_nganh,Ten_nganh,Chi_tieu,So_thi_sinh_trung_tuyen,Diem_chuan,Diem_chuan_thang4,Lock,isnuLL(Fix_MonUuTien,0) Fix_MonUuTien " _
             & "FROM TS_DH_Nganhxettuyen a INNER JOIN TS_NganhXetTuyen_TheoLoaiXet c ON a.Ma_nganh=c.Ma_nganh  LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.Ma_nganh=b.Ma_nganh AND b.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Phuong_An=" & Phuong_An & " AND ID_dot_tuyen=" & Dot_tuyen _
             & " WHERE c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue

                Dim dtMon_Xet_Diem As DataTable = mclsDM.LoadDanhMuc(SQL)
                ' This unbound selection column is set to False on every row so each checkbox
                ' starts unchecked instead of DBNull.
                dtMon_Xet_Diem.Columns.Add("Chon", GetType(Boolean))
                For i As Integer = 0 To dtMon_Xet_Diem.Rows.Count - 1
                    dtMon_Xet_Diem.Rows(i).Item("Chon") = False
                Next
                grcNganh_PhuongAn.DataSource = dtMon_Xet_Diem.DefaultView
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub cmbDot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDot_tuyen.SelectedIndexChanged
        Try
            If Loader Then
                ' Unlike the type handler, this check does not require an admission type, since
                ' this handler fills that list.
                If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
                Loader = False
                Dim Dot_tuyen As Integer = 0
                If cmbDot_tuyen.Text.Trim <> "" Then Dot_tuyen = cmbDot_tuyen.SelectedValue
                Dim SQL As String = "SELECT a.ID_hinh_thuc_tuyen_sinh,Ten_hinh_thuc FROM TS_HinhThuc_TuyenSinh a INNER JOIN TS_HinhThuc_TuyenSinh_DotTuyen b ON a.ID_hinh_thuc_tuyen_sinh=b.ID_hinh_thuc_tuyen_sinh WHERE ID_dot_tuyen=" & Dot_tuyen
                Dim dt As DataTable = mclsDM.LoadDanhMuc(SQL)
                FillCombo(cmbLoai_Tuyen, dt)
                Loader = True
            End If
        Catch ex As Exception
            ' Restores the flag so later combo changes are not silently ignored after a failed
            ' load.
            Loader = True
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
