' Imports admission records for candidates taking the THPT QG route from the spreadsheet rows in
' dv_Exell into the admission-plan tables for the chosen batch, admission type and plan number.
' The click handler first checks the user and the selections. It then clears the current plan's
' detail rows and counts, and walks the rows one by one: it finds or inserts the candidate,
' upserts the candidate's first wish, collects the candidate's entries in other plans, and upserts
' one plan detail row. At the end it recounts candidates per quota. SqlText escapes every text
' value that goes into the SQL strings.
Imports System.Windows.Forms
Imports ESS.Bussines
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form


#Region "Tiếp nhận hồ sơ từ THPT quốc gia"
    ''' <summary>
    ''' Each check shows a message and exits before any database write. The user name must be ADMIN
    ''' in any letter case, the batch, type and plan boxes must be filled with a numeric plan, and
    ''' the THPT QG option must be checked.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles cmdCapNhatExell.Click
        Try
            If gobjUser.UserName.ToUpper <> "ADMIN" Then
                Thongbao("Liên hệ với bộ phận Quản trị để cập nhật dữ liệu!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Filled by TryParse below, so a plan text of "2" gives 2, while "A" fails the check
            ' and stops the import.
            Dim Phuong_An As Integer = 0
            If cmbDot_tuyen.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or Not Integer.TryParse(cmbPhuong_An.Text.Trim, Phuong_An) Then
                Thongbao("Bạn hãy chọn đợt tuyển và Hình thức xét", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Not optXetTheo_TrungHocPTQG.Checked Then
                Thongbao("Bạn hãy tích chọn đây là Import dữ liệu cho THPT QG", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim ma_ho_so As String = ""
            Dim sql As String = ""
            Dim ID_thiSinh As Integer = 0
            Dim ClsDM As New DanhMuc_Bussines
            Cursor = Cursors.WaitCursor
            ' The master and slave bars both use the row count as their maximum, and the loop
            ' passes the row index to both on each pass.
            Dim frmA As New ESSUtility.frmESS_ProgressBar
            frmA.Master_Max = dv_Exell.Count
            frmA.Slave_Max = dv_Exell.Count
            ' Removes detail rows only for quotas of this batch, type and plan whose Lock is 0, so
            ' rows under locked quotas survive the re-import.
            sql = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu In (Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " And Phuong_An=" & Phuong_An.ToString & " AND  ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & ")"
            mclsDM.Execute(sql)
            ' Zeroes the candidate count on the same unlocked quotas; the recount after the loop
            ' writes fresh totals only for quotas that end up with rows.
            sql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set So_thi_sinh_trung_tuyen=0 WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " And Phuong_An=" & Phuong_An.ToString & " AND  ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue

            mclsDM.Execute(sql)
            For i As Integer = 0 To dv_Exell.Count - 1 'Phương án trung tuyển
                Dim dv As DataTable
                Dim ExitsHoSo As Boolean = False
                ' Reset on every row so an ID from the previous row is never reused when the
                ' lookup or insert finds nothing.
                ID_thiSinh = 0
                If dv_Exell(i)("CMND").ToString.Trim = "012345678" Then dv_Exell(i)("CMND") = "012345678"
                ' A candidate is identified by CMND together with the batch, so the same CMND in
                ' another batch is a separate record.
                sql = "SELECT ID_thi_sinh,Theo_THPT FROM TS_HoSoThiSinh WHERE CMND=N'" & SqlText(dv_Exell(i)("CMND").ToString.Trim) & "' AND TS_DotTuyenSinh_ID=" & cmbDot_tuyen.SelectedValue
                dv = ClsDM.LoadDanhMuc(sql)
                ' New candidate: Theo_THPT is set to 1, gender "Nam" maps to 0 and anything else
                ' to 1, and each name is turned into an ID by a database function with unknown
                ' names becoming 0. An unparseable Ngay_sinh makes CDate throw and ends the whole
                ' import in the Catch block.
                If dv.Rows.Count = 0 Then
                    sql = "INSERT INTO TS_HoSoThiSinh (Theo_THPT,Ma_ho_so,Ho_ten,CMND,Ngay_sinh,ID_gioi_tinh,So_bao_danh,ID_dan_toc,ID_tinh_tt,ID_tinh_ns,Email,ID_huyen_tt,Thon_xom_lien_he,Ma_tinh_lop_12,Ma_truong_lop_12,TS_DotTuyenSinh_ID,ID_khu_vuc,ID_hoc_luc,ID_hanh_kiem,Nam_tot_nghiep_THPT,Diem_tot_nghiep_THPT)" _
                & " VALUES (1,N'" & SqlText(dv_Exell(i)("Ma_ho_so").ToString) & "',N'" & SqlText(dv_Exell(i)("Ho_ten").ToString) & "',N'" & SqlText(dv_Exell(i)("CMND").ToString) & "','" & CDate(dv_Exell(i)("Ngay_sinh")).ToString("yyyy-MM-dd") & "'," _
                & "" & IIf(dv_Exell(i)("Gioi_tinh").ToString = "Nam", 0, 1) & ",N'" & SqlText(dv_Exell(i)("So_bao_danh").ToString) & "',isnull(DBO.GET_ID_dan_toc_TuTenDanToc(N'" & SqlText(dv_Exell(i)("Dan_toc").ToString.Trim) & "'),0),isnull(DBO.GET_ID_Tinh_TuTenTinh(N'" & SqlText(dv_Exell(i)("Ten_tinh_TT").ToString.Trim) & "'),0),isnull(DBO.GET_ID_Tinh_TuTenTinh(N'" & SqlText(dv_Exell(i)("Ten_tinh_NS").ToString.Trim) & "'),0)" _
                & ",N'" & SqlText(dv_Exell(i)("Email").ToString.Trim) & "',isnull(DBO.GET_ID_huyen_TuTenHuyen(N'" & SqlText(dv_Exell(i)("Ten_huyen").ToString.Trim) & "'),0),N'" & SqlText(dv_Exell(i)("Dia_chi").ToString) & "',isnull(DBO.Get_Ma_Tinh(N'" & SqlText(dv_Exell(i)("Ten_Tinh_lop12").ToString.Trim) & "'),0),N'" & SqlText(dv_Exell(i)("Ma_truong_lop12").ToString) & "'," & cmbDot_tuyen.SelectedValue & ",isnull(DBO.GET_ID_KV_TuMaKhuVuc(N'" & SqlText(dv_Exell(i)("Khu_vuc").ToString.Trim) & "'),0),isnull(DBO.GET_ID_hoc_luc_TuHocLuc(N'" & SqlText(dv_Exell(i)("Hoc_luc").ToString.Trim) & "'),0),isnull(DBO.GET_ID_KV_TuHanhKiem(N'" & SqlText(dv_Exell(i)("Hanh_kiem").ToString.Trim) & "'),0),'" & SqlText(dv_Exell(i)("Nam_tot_nghiep_12").ToString) & "','" & SqlText(dv_Exell(i)("Diem_TK_Lop12").ToString) & "')"
                    ClsDM.Execute(sql)
                    ' Reads back the new ID using the same key; if nothing comes back, the ID
                    ' stays 0 and the row is skipped apart from the progress update.
                    sql = "SELECT ID_thi_sinh FROM TS_HoSoThiSinh WHERE CMND=N'" & SqlText(dv_Exell(i)("CMND").ToString) & "'  AND TS_DotTuyenSinh_ID=" & cmbDot_tuyen.SelectedValue
                    Dim dt_Tmp As DataTable = ClsDM.LoadDanhMuc(sql)
                    If dt_Tmp.Rows.Count > 0 Then
                        ID_thiSinh = dt_Tmp.Rows(0)("ID_thi_sinh")
                        ExitsHoSo = True
                    End If
                Else
                    ' Existing candidate: the first matching record is used as it stands, and none
                    ' of its fields are updated from the sheet.
                    ID_thiSinh = dv.Rows(0)("ID_thi_sinh")
                End If
                If ID_thiSinh > 0 Then
                    ' Keeps at most one wish row per candidate. It is inserted as wish 1 when
                    ' missing, otherwise its file code, major, subject combination and score are
                    ' overwritten.
                    sql = " IF not EXISTS(SELECT ID FROM TS_DH_Dangky_nguyenvong WHERE ID_thi_sinh=" & ID_thiSinh & ")  " _
                    & " BEGIN" _
                    & "     INSERT TS_DH_Dangky_nguyenvong (ID_HSXT_HocBa,Nguyen_vong_1,Ma_nganh_1,To_hop_mon_1,Diem_1,ID_thi_sinh) VALUES ('" & SqlText(dv_Exell(i)("Ma_ho_so").ToString) & "',1,'" & SqlText(dv_Exell(i)("Ma_nganh").ToString) & "',isnull(DBO.Get_ID_ToHop('" & SqlText(dv_Exell(i)("Ma_to_hop").ToString) & "'),0),'" & SqlText(dv_Exell(i)("Tong_diem_xet").ToString) & "'," & ID_thiSinh & ")" _
                    & "    END " _
                    & " ELSE" _
                    & "    BEGIN" _
                    & "     UPDATE TS_DH_Dangky_nguyenvong Set ID_HSXT_HocBa='" & SqlText(dv_Exell(i)("Ma_ho_so").ToString) & "',Ma_nganh_1='" & SqlText(dv_Exell(i)("Ma_nganh").ToString) & "',To_hop_mon_1=isnull(DBO.Get_ID_ToHop('" & SqlText(dv_Exell(i)("Ma_to_hop").ToString) & "'),0),Diem_1='" & SqlText(dv_Exell(i)("Tong_diem_xet").ToString) & "' WHERE ID_thi_sinh=" & ID_thiSinh & "" _
                    & "   END"
                    ClsDM.Execute(sql)
                    Dim dv_HSDangKy As DataTable


                    ' Finds this candidate's detail rows in any plan that differs in plan number,
                    ' batch or type from the current selection. The current selection's rows were
                    ' deleted earlier unless their quota is locked.
                    sql = "SELECT Ma_ho_so,Ma_nganh,Phuong_an,Ten_hinh_thuc,Ten_dot FROM TS_PhuongAn_TuyenSinh_ChiTiet a" _
                    & " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu" _
                    & " INNER JOIN TS_HinhThuc_TuyenSinh c ON b.ID_hinh_thuc_tuyen_sinh=c.ID_hinh_thuc_tuyen_sinh" _
                    & " INNER JOIN TS_DotTuyenSinh d ON b.ID_dot_tuyen=d.ID_dot_tuyen" _
                    & " WHERE  ID_thi_sinh_PA=" & ID_thiSinh & " AND (Phuong_an<>" & Phuong_An.ToString & " or b.ID_dot_tuyen<>" & cmbDot_tuyen.SelectedValue & " or b.ID_hinh_thuc_tuyen_sinh<>" & cmbLoai_Tuyen.SelectedValue & ")"
                    dv_HSDangKy = ClsDM.LoadDanhMuc(sql)
                    Dim strTen_Hinh_thuc As String = ""
                    ' Joins those entries with "|"; two entries give "Hồ sơ: …- Mã ngành: …|Hồ sơ:
                    ' …". The result is stored in Nganh_BGD below, and it stays empty when the
                    ' candidate has no other entries.
                    For idx As Integer = 0 To dv_HSDangKy.Rows.Count - 1
                        If strTen_Hinh_thuc = "" Then
                            strTen_Hinh_thuc = "Hồ sơ: " & dv_HSDangKy.Rows(idx)("Ma_ho_so").ToString & "- Mã ngành: " & dv_HSDangKy.Rows(idx)("Ma_nganh").ToString & "- Đợt tuyển: " & dv_HSDangKy.Rows(idx)("Ten_dot").ToString & "- Phương án: " & dv_HSDangKy.Rows(idx)("Phuong_an").ToString & "- Hình thức xét:" & dv_HSDangKy.Rows(idx)("Ten_hinh_thuc").ToString
                        Else
                            strTen_Hinh_thuc = strTen_Hinh_thuc & "|" & "Hồ sơ: " & dv_HSDangKy.Rows(idx)("Ma_ho_so").ToString & "- Mã ngành: " & dv_HSDangKy.Rows(idx)("Ma_nganh").ToString & "- Đợt tuyển: " & dv_HSDangKy.Rows(idx)("Ten_dot").ToString & "- Phương án: " & dv_HSDangKy.Rows(idx)("Phuong_an").ToString & "- Hình thức xét:" & dv_HSDangKy.Rows(idx)("Ten_hinh_thuc").ToString
                        End If
                    Next
                    Dim dv_Tmp As DataTable
                    ' Picks the quota for this row's major under the current batch, type and plan;
                    ' this lookup does not filter on Lock.
                    sql = "SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh=N'" & SqlText(dv_Exell(i)("Ma_nganh").ToString.Trim) & "' AND Phuong_an=" & Phuong_An.ToString & " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
                    dv_Tmp = ClsDM.LoadDanhMuc(sql)
                    ' A missing quota stops the whole import at this row. Rows already written
                    ' stay in the database, and the recount after the loop does not run.
                    If dv_Tmp.Rows.Count = 0 Then
                        Thongbao("Mã ngành N'" & dv_Exell(i)("Ma_nganh").ToString.Trim & "' không tồn tại hoặc chưa được cập nhật chỉ tiêu!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                        Exit Sub
                    End If
                    ' Upserts the detail row by candidate plus current selection. Diem and
                    ' Diem_to_hop both take TD, Tong_diem takes Tong_diem_xet, and both priority
                    ' points come from database functions, defaulting to 0. Diem_chi_tiet joins
                    ' DM1–DM3 at two decimals, so 7.5, 8 and 6.25 become "7.50 | 8.00 | 6.25". The
                    ' update branch matches on Ma_ho_so and candidate rather than on the
                    ' selection. A non-numeric TD or Tong_diem_xet makes CDbl throw into the Catch
                    ' block.
                    sql = " IF not EXISTS(SELECT a.ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet a" _
                    & " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu" _
                    & " WHERE ID_thi_sinh_PA=" & ID_thiSinh & " AND Phuong_an=" & Phuong_An.ToString & " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & ")" _
                    & "   BEGIN " _
                    & "    INSERT TS_PhuongAn_TuyenSinh_ChiTiet (ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Diem,Diem_to_hop,Tong_diem,Diem_uu_tien_khuvuc,Diem_uu_tien_doituong,Nguyen_vong,ID_to_hop_mon,Diem_chi_tiet,Nganh_BGD) VALUES (" & ID_thiSinh & "," & dv_Tmp.Rows(0)("ID_chi_tieu") & ",'" & SqlText(dv_Exell(i)("Ma_ho_so").ToString) & "'," & ConvertNumberSQL(CDbl(dv_Exell(i)("TD"))) & "," & ConvertNumberSQL(CDbl(dv_Exell(i)("TD"))) & "," & ConvertNumberSQL(CDbl(dv_Exell(i)("Tong_diem_xet"))) & ",isnull(DBO.GET_Diem_KV_TuMaKhuVuc(N'" & SqlText(dv_Exell(i)("Khu_vuc").ToString) & "'),0),isnull(DBO.GET_Diem_DoiTuong_TuKyHieu(N'" & SqlText(dv_Exell(i)("Doi_tuong").ToString) & "'),0),1,isnull(DBO.Get_ID_ToHop('" & SqlText(dv_Exell(i)("Ma_to_hop").ToString) & "'),0),'" & FormatNumber(dv_Exell(i)("DM1"), 2).ToString & " | " & FormatNumber(dv_Exell(i)("DM2"), 2).ToString & " | " & FormatNumber(dv_Exell(i)("DM3"), 2).ToString & "',N'" & SqlText(strTen_Hinh_thuc) & "') " _
                    & "   END " _
                    & " ELSE " _
                    & "   BEGIN " _
                    & "    UPDATE TS_PhuongAn_TuyenSinh_ChiTiet Set ID_chi_tieu=" & dv_Tmp.Rows(0)("ID_chi_tieu") & ",Diem=" & ConvertNumberSQL(CDbl(dv_Exell(i)("TD"))) & ",Diem_to_hop=" & ConvertNumberSQL(CDbl(dv_Exell(i)("TD"))) & ",Tong_diem=" & ConvertNumberSQL(CDbl(dv_Exell(i)("Tong_diem_xet"))) & ",Diem_uu_tien_khuvuc=isnull(DBO.GET_Diem_KV_TuMaKhuVuc(N'" & SqlText(dv_Exell(i)("Khu_vuc").ToString) & "'),0),Diem_uu_tien_doituong=isnull(DBO.GET_Diem_DoiTuong_TuKyHieu(N'" & SqlText(dv_Exell(i)("Doi_tuong").ToString) & "'),0),Nguyen_vong=1,ID_to_hop_mon=DBO.Get_ID_ToHop('" & SqlText(dv_Exell(i)("Ma_to_hop").ToString) & "'),Diem_chi_tiet='" & FormatNumber(dv_Exell(i)("DM1"), 2).ToString & " | " & FormatNumber(dv_Exell(i)("DM2"), 2).ToString & " | " & FormatNumber(dv_Exell(i)("DM3"), 2).ToString & "',Nganh_BGD=N'" & SqlText(strTen_Hinh_thuc) & "' WHERE  Ma_ho_so=N'" & SqlText(dv_Exell(i)("Ma_ho_so").ToString) & "' AND ID_thi_sinh_PA=" & ID_thiSinh _
                    & "   END"
                    ClsDM.Execute(sql)
                End If
                ' Advances both bars to the current row index, including rows skipped because no
                ' candidate ID was found.
                frmA.Show(i, i, "Tiến trình thực hiện")
            Next
            ' Counts detail rows per quota for the current batch, type and plan, grouped by major
            ' and quota. Unlike the reset above, this count does not filter on Lock.
            sql = "SELECT Count(*) So_thi_sinh,Ma_nganh,a.ID_chi_tieu FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
              & " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu" _
              & " INNER JOIN TS_HinhThuc_TuyenSinh c ON b.ID_hinh_thuc_tuyen_sinh=c.ID_hinh_thuc_tuyen_sinh " _
                  & " INNER JOIN TS_DotTuyenSinh d ON b.ID_dot_tuyen=d.ID_dot_tuyen" _
                    & " WHERE  Phuong_an=" & Phuong_An.ToString & " and b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " and b.ID_hinh_thuc_tuyen_sinh= " & cmbLoai_Tuyen.SelectedValue _
                    & " GROUP BY Ma_nganh,a.ID_chi_tieu"
            Dim dv_Count As DataTable = ClsDM.LoadDanhMuc(sql)
            For i As Integer = 0 To dv_Count.Rows.Count - 1
                ' Writes each quota's total; quotas with no rows keep the 0 set before the loop.
                sql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & dv_Count.Rows(i)("So_thi_sinh") & " WHERE ID_chi_tieu=" & dv_Count.Rows(i)("ID_chi_tieu")
                ClsDM.Execute(sql)
            Next

            ' The success message is modal and shows before the progress form closes and the
            ' cursor is restored.
            Thongbao("Cập nhật thành công hồ sơ tuyển sinh!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            frmA.Close()
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Any exception from parsing, conversion or the database ends the import here with its
            ' message. Statements that already ran are not undone by this handler.
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value like O'Neil becomes O''Neil inside the quoted SQL
    ''' literals, and it returns an empty string for Nothing.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

#End Region


End Class
