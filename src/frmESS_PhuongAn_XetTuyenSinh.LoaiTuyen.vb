' Lists and reports candidates for an admission plan (phương án), filtered by admission round,
' year and admission type. The print button queries enrolled candidates for the selected plan and
' sends them to a report. Changing the admission type reloads the grid of majors with their quota
' for that plan. Both handlers build SQL from the current combo-box values and show any error as
' an information message.
Imports System.Data.SqlClient
Partial Public Class frmESS_PhuongAn_XetTuyenSinh
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            Dim ID_dot As Integer = cmbDot_tuyen.SelectedValue
            Dim Title As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            Dim PhuongAn As Integer
            ' Plan text that is not a whole number ends the handler silently, so no query or
            ' report is produced.
            If Not Integer.TryParse(cmbPhuong_An.Text.Trim, PhuongAn) Then Exit Sub
            ' Only rows whose Da_nhap_hoc is 1 are included, and a null value counts as 0.
            ' So_trung_tuyen joins the admitted count and the quota, so 45 and 50 give "45/50".
            ' The left joins keep candidates who have no subject combination or academic rating.
            ' Rows are sorted by total score, highest first.
            Dim SQL As String = "SELECT NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem " &
                 "FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu " &
                 "INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID " &
                 "WHERE isnull(Da_nhap_hoc,0)=1 AND Phuong_an=" & PhuongAn & "  AND ID_dot_tuyen=" & ID_dot & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue _
                 & " GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,Chi_tieu,So_thi_sinh_trung_tuyen ORDER BY Tong_diem DESC"
            Dim dv As DataView

            dv = mclsDM.LoadDanhMuc(SQL).DefaultView
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full(dv, Title)
            ' The filtered view and the built title feed the report, which is then printed with
            ' the False option.
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            ' Errors from the query or the report are shown to the user and not rethrown.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdChoGoi_NhapHoc_Click(sender As Object, e As EventArgs) Handles cmdChoGoi_NhapHoc.Click

    End Sub

    Private Sub cmbCot_CMTND_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCot_CMTND.SelectedIndexChanged

    End Sub

    Private Sub cmbLoai_Tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLoai_Tuyen.SelectedIndexChanged
        Try
            ' The grid reloads only when Loader is True and the round, year and plan combos all
            ' have text.
            If Loader = True Then
                If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then
                    Exit Sub
                End If
                Dim nam As Integer = 0

                Dim lan As Integer = 0
                Dim dot As Integer = cmbDot_tuyen.SelectedValue
                If cmbPhuong_An.Text.Trim <> "" Then
                    ' This is an implicit string-to-integer conversion, so non-numeric text throws
                    ' and the Catch below handles it.
                    lan = cmbPhuong_An.Text
                End If
                If cmbNam_tuyen_sinh.Text.Trim <> "" Then
                    nam = cmbNam_tuyen_sinh.Text.Trim
                End If
                ' Majors are limited to those linked to the selected admission type. The left join
                ' keeps majors that have no plan row yet, showing them with ID_chi_tieu 0 and
                ' empty quota fields.
                Dim SQL As String = "SELECT isnull(b.ID_chi_tieu,0) ID_chi_tieu,a.Ma_nganh,Ten_nganh,Chi_tieu,So_thi_sinh_trung_tuyen,Diem_chuan,Lock FROM TS_DH_Nganhxettuyen a INNER JOIN TS_NganhXetTuyen_TheoLoaiXet c ON a.Ma_nganh=c.Ma_nganh " &
                                     " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.Ma_nganh=b.Ma_nganh AND b.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Phuong_An=" & lan & " AND ID_dot_tuyen=" & dot & " WHERE c.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
                Dim dt As DataTable = mclsDM.LoadDanhMuc(SQL)
                ' Chon is a client-side selection column and is not in the database. It is set to
                ' False on every row so all checkboxes start unchecked.
                dt.Columns.Add("Chon", GetType(Boolean))
                For dr As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(dr).Item("Chon") = False
                Next
                grcNganh_PhuongAn.DataSource = dt.DefaultView
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
