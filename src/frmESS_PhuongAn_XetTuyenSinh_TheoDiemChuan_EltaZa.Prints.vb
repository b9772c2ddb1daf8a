' These handlers act on the admission-plan selection held in four combo boxes: round, year, plan
' number and admission type. They delete or lock a plan's results, or print candidate lists for
' it. Every statement is built by concatenating those selections into SQL text, which runs through
' the shared mclsDM object: Execute for changes and LoadDanhMuc for reads. After deleting or
' locking, the handlers call cmbID_chuyen_nganh_SelectedIndexChanged to reload the on-screen data.
' Each print handler loads a DataView, hands it to a report class, and sends that report to
' mdlCommon.PrintXtraReport.
Imports System.Data.SqlClient
Imports ESS.Utility
Imports ESS.Utility.Data
Imports ESS.Objects
Imports ESS.DataAccess
Imports ESS.Objects.HeThong
Imports ESS.Objects.DanhMuc
Imports ESS.Bussines
Imports ESS.Utility.Enums
Imports ESSUtility
Imports Spire.Xls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the admission results of the selected plan, type and round after the user confirms.
    ''' Any exception, such as plan text that is not numeric or a database error, is caught and
    ''' dropped, so the handler just stops without a message.
    ''' </summary>
    Private Sub btnXoaPhuongAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoaPhuongAn.Click
        Try
            ' All four selections are required because the statements below filter on plan, type
            ' and round. The year is checked here even though it is not used in the SQL.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
            Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
            ' The question is asked before anything is deleted; answering No leaves both tables
            ' untouched.
            If Thongbao("Bạn có muốn xóa phương án này không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            Dim StrSql As String = ""
            ' The subquery finds the matching quota rows by plan, type and round, and their IDs
            ' select which detail rows to remove. The plan number comes from the combo's text, so
            ' it must be numeric, such as "2". Round and type come from SelectedValue.
            StrSql = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu in (SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE " & _
                     "Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND ID_dot_tuyen=" & Dot_tuyen & ")"
            mclsDM.Execute(StrSql)
            ' Runs after the delete so each quota row's admitted count goes back to 0, matching
            ' its now-empty detail rows. The quota rows themselves are kept.
            StrSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen set So_thi_sinh_trung_tuyen=0 WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & "  AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND ID_dot_tuyen=" & Dot_tuyen
            mclsDM.Execute(StrSql)
            ' Reuses the combo-change handler to reload the grid so it shows the cleared plan.
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Locks the quota rows of every major ticked in the grid for the selected plan, type and
    ''' round. This handler has no Try block, so conversion or database errors reach the caller.
    ''' </summary>
    Private Sub btnKhoaPhuongAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKhoaPhuongAn.Click
        ' The round is converted before the guard below runs.
        Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
        Dim StrSql As String = ""
        ' The message asks for the year as well, but only round, plan and type are checked.
        If cmbDot_tuyen.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then
            Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim ID_pa_tuyensinh As Integer = 0, Phuong_an As Integer = 0
        ' The plan number is parsed from the combo text; the guard above has already ensured it is
        ' not blank.
        If Not cmbPhuong_An.Text.Trim = "" Then Phuong_an = CInt(cmbPhuong_An.Text)
        If Not cmbNam_tuyen_sinh.Text.Trim = "" Then ID_pa_tuyensinh = CInt(cmbNam_tuyen_sinh.Text.Trim)
        ' The grid's DataSource is cast straight to DataView, so the grid must be bound to a
        ' DataView for this line to succeed.
        Dim dtgrNganh_PhuongAn As DataView = grvNganh_PhuongAn.DataSource
        Dim Luu As Boolean = False
        For i As Integer = 0 To dtgrNganh_PhuongAn.Count - 1
            ' Only rows whose Chon column is True are processed. Chon must hold a value CBool can
            ' convert.
            If CBool(dtgrNganh_PhuongAn.Item(i)("Chon")) = True Then
                ' Single quotes in the major code are doubled so they stay inside the N'...'
                ' literal. For example, a code written O'X becomes O''X in the SQL.
                StrSql = "Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh=N'" & dtgrNganh_PhuongAn.Item(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Phuong_An=" & Phuong_an & " AND ID_dot_tuyen=" & Dot_tuyen
                Dim dt As DataTable = mclsDM.LoadDanhMuc(StrSql)
                ' The lookup only decides whether the UPDATE is built. The UPDATE itself locks by
                ' the ID_chi_tieu held in the grid row, not by the ID returned from the lookup.
                If dt.Rows.Count > 0 Then
                    StrSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Lock=1 WHERE ID_chi_tieu=" & dtgrNganh_PhuongAn.Item(i)("ID_chi_tieu")
                End If
                ' When no quota row matched, StrSql still holds the SELECT text, so this call
                ' re-runs the lookup and locks nothing.
                mclsDM.Execute(StrSql)
                ' The flag is set for every ticked row, whether or not a lock was applied.
                Luu = True
            End If
        Next
        ' The grid is reloaded and success is reported when at least one row was ticked. Otherwise
        ' the user is asked to tick a major.
        If Luu = True Then
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
            Thongbao("Khóa thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Else
            Thongbao("Bạn tích chọn Mã ngành tuyển sinh cần khóa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' Prints the full candidate list for the selected plan, showing each candidate's six choices
    ''' with scores and cutoffs. Errors are silently ignored.
    ''' </summary>
    Private Sub btnTKBTuan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTKBTuan.Click
        Try
            ' The admission type is not checked here, but its SelectedValue is still placed into
            ' every P1..P6 join condition.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
            Dim TenTruong As String
            ' The report title is built from the plan text and year text shown in the combos.
            TenTruong = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            ' This query returns one row per candidate (DISTINCT on b.ID). For each choice, the
            ' total is the choice score plus region points plus priority-group points, each null
            ' counted as 0. For example, 18.5 + 0.5 + 1 gives 20. The total is null when that
            ' choice's cutoff is null or 0, so the report shows no total where no cutoff is set.
            ' Each Pn (P1..P6) is matched only when Nguyen_vong_n = 1 and the n-th choice major
            ' equals the quota row's major, within the same plan, round and type.
            Dim strSQL As String = "SELECT DISTINCT b.ID,b.ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Hoc_luc,b.Diem_xettotnghiep_THPT, " & _
                       "Dien_thoai_di_dong,Email, isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong, " & _
                       "isnull(Diem_1,0) Diem_NV1,Ma_nganh_1,CASE WHEN isnull(P1.Diem_chuan,0)=0 THEN null else isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV1,P1.Diem_chuan Diem_chuan_NV1, " & _
                       "isnull(Diem_2,0) Diem_NV2,Ma_nganh_2,CASE WHEN isnull(P2.Diem_chuan,0)=0 THEN null else isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV2,P2.Diem_chuan Diem_chuan_NV2, " & _
                       "isnull(Diem_3,0) Diem_NV3,Ma_nganh_3,CASE WHEN isnull(P3.Diem_chuan,0)=0 THEN null else isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV3,P3.Diem_chuan Diem_chuan_NV3, " & _
                       "isnull(Diem_4,0) Diem_NV4,Ma_nganh_4,CASE WHEN isnull(P4.Diem_chuan,0)=0 THEN null else isnull(Diem_4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV4,P4.Diem_chuan Diem_chuan_NV4, " & _
                       "isnull(Diem_5,0) Diem_NV5,Ma_nganh_5,CASE WHEN isnull(P5.Diem_chuan,0)=0 THEN null else isnull(Diem_5,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV5,P5.Diem_chuan Diem_chuan_NV5, " & _
                       "isnull(Diem_6,0) Diem_NV6,Ma_nganh_6,CASE WHEN isnull(P6.Diem_chuan,0)=0 THEN null else isnull(Diem_6,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV6,P6.Diem_chuan Diem_chuan_NV6 " & _
                       "FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register  " & _
                       "LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID " & _
                       " INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_1=e.ID  LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P1 ON Nguyen_vong_1=1  AND P1.ID_dot_tuyen=" & Dot_tuyen & "  " & _
                       " AND P1.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P1.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_1=P1.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P2 ON Nguyen_vong_2=1 AND P2.ID_dot_tuyen=" & Dot_tuyen & " AND P2.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P2.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_2=P2.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P3 ON Nguyen_vong_3=1 AND P3.ID_dot_tuyen=" & Dot_tuyen & " AND P3.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P3.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_3=P3.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P4 ON Nguyen_vong_4=1 AND P4.ID_dot_tuyen=" & Dot_tuyen & " AND P4.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P4.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_4=P4.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P5 ON Nguyen_vong_5=1 AND P5.ID_dot_tuyen=" & Dot_tuyen & " AND P5.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P5.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_5=P5.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P6 ON Nguyen_vong_6=1 AND P6.ID_dot_tuyen=" & Dot_tuyen & " AND P6.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P6.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_6=P6.Ma_nganh " & _
                       " ORDER BY Ho_ten"

            ' The query result's DefaultView is passed directly to the report, keeping the query's
            ' ORDER BY Ho_ten sequence.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            Dim section As String = "DANH SÁCH THÍ SINH ĐẦY ĐỦ CHO XÉT TUYỂN THEO HỌC BẠ"
            ' The same report class is used by printThiSinhTruot_Click. Only the section heading
            ' passed here differs.
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot(dv, section, TenTruong)
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints the admitted candidates of the selected plan, type and round, highest Tong_diem
    ''' first. The candidate source table depends on the admission type.
    ''' </summary>
    Private Sub printDanhSachDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printDanhSachDo.Click
        Dim dv As DataView
        Dim rpt As rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full
        Try
            ' All four selections are required because both query branches filter on plan, round
            ' and type.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
            ' Type IDs 1, 2, 6 and 7 choose the first query branch below. Any other ID uses the
            ' second branch.
            Dim ID_hinh_thuc_tuyen_sinh As Integer = CInt(cmbLoai_Tuyen.SelectedValue)
            Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
            ' The upper-cased type name is appended so the printed title shows which admission
            ' type the list covers.
            Dim tieude As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text & " HÌNH THỨC XÉT " & cmbLoai_Tuyen.Text.ToUpper
            ' Despite its name, this variable holds the SQL text, not a title.
            Dim TenTruong As String = ""
            ' Types 1, 2, 6 and 7 read candidates from TS_HS_Xettuyenhocba, joined on ID_Register
            ' = Ma_ho_so, and filter the round by the quota row's ID_dot_tuyen.
            If ID_hinh_thuc_tuyen_sinh = 1 Or ID_hinh_thuc_tuyen_sinh = 2 Or ID_hinh_thuc_tuyen_sinh = 6 Or ID_hinh_thuc_tuyen_sinh = 7 Then
                ' So_trung_tuyen is rendered as admitted/quota text. For example, 45 admitted
                ' against a quota of 50 shows as "45/50". Grouping on every selected column
                ' collapses duplicate joined rows into one.
                TenTruong = "SELECT NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,Ho_ten," & _
                            "Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem," & _
                            "Diem FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON b.ID_Register=A.Ma_ho_so " & _
                            "INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh " & _
                            "LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID " & _
                            "WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_dot_tuyen=" & Dot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " " & _
                            "GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,Chi_tieu,So_thi_sinh_trung_tuyen ORDER BY Tong_diem DESC"
            Else
                ' Other types read from TS_HoSoThiSinh and filter the round by
                ' b.TS_DotTuyenSinh_ID. Nam_tot_nghiep and Diem_tot_nghiep_THPT are aliased to
                ' NamTotNghiep_THPT and Diem_xettotnghiep_THPT, so both branches give the report
                ' the same column names.
                TenTruong = "SELECT Nam_tot_nghiep NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen, Email,Dia_chi_bao_tin,Diem_tot_nghiep_THPT Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,b.Ma_ho_so,Ho_ten," & _
                            "Ngay_sinh,CMND,Nguyen_vong,To_hop_mon, Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem " & _
                            " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HoSoThiSinh b ON b.Ma_ho_so=A.Ma_ho_so " & _
                            " INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh " & _
                            "LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID " & _
                            " LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                            " WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND b.TS_DotTuyenSinh_ID =" & Dot_tuyen & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " " & _
                            "GROUP BY d.Ma_nganh,Ten_nganh,b.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc, " & _
                            "Diem_Uu_tien_doituong,Tong_diem,Diem,Nam_tot_nghiep,Diem_tot_nghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,Chi_tieu,So_thi_sinh_trung_tuyen ORDER BY Tong_diem DESC"
            End If
            ' Whichever branch was chosen, its text runs here. The rows arrive ordered by
            ' Tong_diem descending.
            dv = mclsDM.LoadDanhMuc(TenTruong).DefaultView
            ' This report takes only the rows and the title, which includes the type name.
            rpt = New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full(dv, tieude)
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints the candidates who are not admitted under the selected plan, type and round. The
    ''' query is the same as the full list in btnTKBTuan_Click, with one extra filter.
    ''' </summary>
    Private Sub printThiSinhTruot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles printThiSinhTruot.Click
        Try
            ' Unlike the full list, this one also requires the admission type, which is used in
            ' both the joins and the exclusion subquery.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
            Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
            Dim TenTruong As String
            TenTruong = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            ' A candidate counts as not admitted when their b.ID is absent from the ID_thi_sinh
            ' values of the plan's detail rows for this round and type. Under SQL NOT IN rules,
            ' one NULL ID_thi_sinh in that subquery would make no candidate match, leaving the
            ' list empty.
            Dim strSQL As String = "SELECT DISTINCT b.ID,b.ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Hoc_luc,b.Diem_xettotnghiep_THPT, " & _
                       "Dien_thoai_di_dong,Email, isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong, " & _
                       "isnull(Diem_1,0) Diem_NV1,Ma_nganh_1,CASE WHEN isnull(P1.Diem_chuan,0)=0 THEN null else isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV1,P1.Diem_chuan Diem_chuan_NV1, " & _
                       "isnull(Diem_2,0) Diem_NV2,Ma_nganh_2,CASE WHEN isnull(P2.Diem_chuan,0)=0 THEN null else isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV2,P2.Diem_chuan Diem_chuan_NV2, " & _
                       "isnull(Diem_3,0) Diem_NV3,Ma_nganh_3,CASE WHEN isnull(P3.Diem_chuan,0)=0 THEN null else isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV3,P3.Diem_chuan Diem_chuan_NV3, " & _
                       "isnull(Diem_4,0) Diem_NV4,Ma_nganh_4,CASE WHEN isnull(P4.Diem_chuan,0)=0 THEN null else isnull(Diem_4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV4,P4.Diem_chuan Diem_chuan_NV4, " & _
                       "isnull(Diem_5,0) Diem_NV5,Ma_nganh_5,CASE WHEN isnull(P5.Diem_chuan,0)=0 THEN null else isnull(Diem_5,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV5,P5.Diem_chuan Diem_chuan_NV5, " & _
                       "isnull(Diem_6,0) Diem_NV6,Ma_nganh_6,CASE WHEN isnull(P6.Diem_chuan,0)=0 THEN null else isnull(Diem_6,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV6,P6.Diem_chuan Diem_chuan_NV6 " & _
                       "FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register  " & _
                       "LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID " & _
                       " INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_1=e.ID  LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P1 ON Nguyen_vong_1=1  AND P1.ID_dot_tuyen=" & Dot_tuyen & "  " & _
                       " AND P1.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P1.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_1=P1.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P2 ON Nguyen_vong_2=1 AND P2.ID_dot_tuyen=" & Dot_tuyen & " AND P2.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P2.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_2=P2.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P3 ON Nguyen_vong_3=1 AND P3.ID_dot_tuyen=" & Dot_tuyen & " AND P3.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P3.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_3=P3.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P4 ON Nguyen_vong_4=1 AND P4.ID_dot_tuyen=" & Dot_tuyen & " AND P4.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P4.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_4=P4.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P5 ON Nguyen_vong_5=1 AND P5.ID_dot_tuyen=" & Dot_tuyen & " AND P5.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P5.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_5=P5.Ma_nganh " & _
                       " LEFT JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P6 ON Nguyen_vong_6=1 AND P6.ID_dot_tuyen=" & Dot_tuyen & " AND P6.ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND P6.Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Ma_nganh_6=P6.Ma_nganh " & _
                       " WHERE b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu " & _
                       "WHERE Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_dot_tuyen=" & Dot_tuyen & "  AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & ") " & _
                       " ORDER BY Ho_ten"

            ' The rows stay ordered by Ho_ten, like the full list, rather than by score.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' Only this heading distinguishes the printout from the full list, since both use the
            ' same report class and title format.
            Dim section As String = "DANH SÁCH THÍ SINH TRƯỢT XÉT TUYỂN THEO HỌC BẠ"
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot(dv, section, TenTruong)
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prints the admitted candidates of the selected plan, round and type, ordered by Tong_diem
    ''' descending. This handler is wired to btnPrint_DanhSachTheoNganh.
    ''' </summary>
    Private Sub btnPrintAllKy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint_DanhSachTheoNganh.Click
        Try
            ' As in btnTKBTuan_Click, the type is not checked even though the WHERE clause uses
            ' its SelectedValue.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            Dim Dot_tuyen As Integer = CInt(cmbDot_tuyen.SelectedValue)
            Dim TenTruong As String
            TenTruong = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            ' This query joins detail rows to candidates on a.ID_thi_sinh = b.ID, whereas
            ' printDanhSachDo_Click joins on b.ID_Register = a.Ma_ho_so. So_trung_tuyen again
            ' renders as admitted/quota, for example "12/30".
            Dim strSQL As String = "SELECT NamTotNghiep_THPT,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,a.Ma_ho_so,Ho_ten," & _
                                   "Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem," & _
                                   "Diem FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID " & _
                                   "INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh " & _
                                   "LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID " & _
                                   "LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID" & _
                                   " WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & "   AND  ID_dot_tuyen=" & Dot_tuyen & "  AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " " & _
                            "GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,a.Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc," & _
                            "Diem_Uu_tien_doituong,Tong_diem,Diem,So_thi_sinh_trung_tuyen,Chi_tieu,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc ORDER BY Tong_diem DESC"
            ' The rows are loaded and passed straight to the report together with the plan and
            ' year title.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' This report class takes only the rows and the title, with no section heading.
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa(dv, TenTruong)
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
