Imports ESS.Bussines
Imports DevExpress.XtraReports.UI
Imports ESS.Objects
Imports System.Data.OleDb
Imports ESS.DataAccess
Imports System.Data.SqlClient
Imports Spire.Xls
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the full applicant list for the chosen year, plan, round and admission type, then
    ''' prints it with the report that shows both admitted and failed applicants. Each registration
    ''' row carries the raw score, total and cutoff for all six choices side by side. Registrations
    ''' whose applicant record or first subject combination is not found drop out, because both of
    ''' those joins are inner joins.
    ''' </summary>
    Private Sub btnTKBTuan_Click(sender As Object, e As EventArgs) Handles btnTKBTuan.Click
        ' Any failure in building the query, loading the data or printing ends in the Catch below,
        ' and no report opens.
        Try
            ' All three report buttons stop here without a message when any of the three selectors
            ' is blank.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            ' Year and plan are placed into the SQL unquoted as numbers, so both must pass
            ' IsNumeric before any query is built. The round comes from SelectedValue, not from
            ' the text.
            If Not IsNumeric(cmbNam_tuyen_sinh.Text.Trim) Or Not IsNumeric(cmbPhuong_An.Text.Trim) Then Exit Sub
            Dim ID_dot As Integer = cmbDot_tuyen.SelectedValue
            ' The title uses the untrimmed combo text, while the SQL filters use the trimmed text.
            Dim strTitle As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            ' Ten_nganh comes from joining the programme table on Ma_nganh_1 only, so the name
            ' shown is that of the first choice. DISTINCT folds rows only when every selected
            ' column matches, so two plan rows with different cutoffs for one choice would still
            ' give two rows.
            Dim strSQL As String
            ' Each choice total is null unless a nonzero cutoff row matched that choice, so a
            ' blank total means no cutoff applies. Example: Diem_1 20.5 plus area 0.75 plus
            ' priority 1 gives Tong_diem_NV1 22.25. With a missing or zero cutoff, it stays null
            ' even if Diem_1 is set.
            strSQL = "SELECT DISTINCT b.ID,b.ID_Register Ma_ho_so,n.Ten_nganh,Ho_ten,Ngay_sinh,CMND,Hoc_luc,b.Diem_xettotnghiep_THPT, Dien_thoai_di_dong,Email, isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong, isnull(Diem_1,0) Diem_NV1,Ma_nganh_1,CASE WHEN isnull(P1.Diem_chuan,0)=0 THEN null else isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV1,P1.Diem_chuan Diem_chuan_NV1, isnull(Diem_2,0) Diem_NV2,Ma_nganh_2,CASE WHEN isnull(P2.Diem_chuan,0)=0 THEN null else isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV2,P2.Diem_chuan Diem_chuan_NV2, isnull(Diem_3,0) Diem_NV3,Ma_nganh_3,CASE WHEN isnull(P3.Diem_chuan,0)=0 THEN null else isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV3,P3.Diem_chuan Diem_chuan_NV3, isnull(Diem_4,0) Diem_NV4,Ma_nganh_4,CASE WHEN isnull(P4.Diem_chuan,0)=0 THEN null else isnull(Diem_4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV4,P4.Diem_chuan Diem_chuan_NV4, isnull(Diem_5,0) Diem_NV5,Ma_nganh_5,CASE WHEN isnull(P5.Diem_chuan,0)=0 THEN null else isnull(Diem_5,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV5,P5.Diem_chuan Diem_chuan_NV5, isnull(Diem_6,0) Diem_NV6,Ma_nganh_6,CASE WHEN isnull(P6.Diem_chuan,0)=0 THEN null else isnull(Diem_6,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV6,P6.Diem_chuan Diem_chuan_NV6 FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register  LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID  INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_1=e.ID  LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID LEFT JOIN TS_DH_Nganhxettuyen n ON a.Ma_nganh_1=n.Ma_nganh LEFT JOIN TS_PhuongAnTuyenSinh P1 ON Nguyen_vong_1=1  AND P1.ID_dot_tuyen=" & ID_dot & " AND P1.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P1.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P1.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_1=P1.Ma_nganh "
            ' The joins for choices 2 to 6 repeat P1 and differ only in alias and choice number.
            ' Each also requires Nguyen_vong_n=1, so a choice whose flag is not 1 gets no cutoff
            ' and a null total. A filter changed in one join must be changed in all six, and in
            ' the matching joins of printThiSinhTruot_Click.
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P2 ON Nguyen_vong_2=1  AND P2.ID_dot_tuyen=" & ID_dot & " AND P2.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P2.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P2.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_2=P2.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P3 ON Nguyen_vong_3=1  AND P3.ID_dot_tuyen=" & ID_dot & " AND P3.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P3.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P3.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_3=P3.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P4 ON Nguyen_vong_4=1  AND P4.ID_dot_tuyen=" & ID_dot & " AND P4.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P4.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P4.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_4=P4.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P5 ON Nguyen_vong_5=1  AND P5.ID_dot_tuyen=" & ID_dot & " AND P5.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P5.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P5.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_5=P5.Ma_nganh "
            ' P6 is the last of the six choice joins, matching the Diem_1 to Diem_6 and Ma_nganh_1
            ' to Ma_nganh_6 columns read in the SELECT.
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P6 ON Nguyen_vong_6=1  AND P6.ID_dot_tuyen=" & ID_dot & " AND P6.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P6.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P6.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_6=P6.Ma_nganh "
            ' Sorted by name, unlike the admitted list, which is sorted by Tong_diem.
            strSQL += " ORDER BY Ho_ten"
            ' The query runs once here, and the report gets the table's default view with no
            ' further filtering or sorting in code.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' Report heading. strTitle, which holds the plan and year, goes in as the second
            ' title.
            Dim strTitle_Report As String = "DANH SÁCH THÍ SINH ĐẦY ĐỦ CHO XÉT TUYỂN THEO HỌC BẠ"
            ' printThiSinhTruot_Click uses the same report class with a different heading, so both
            ' queries must return the same columns.
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot(dv, strTitle_Report, strTitle)
            ' The False argument is passed the same way for all three reports.
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
            ' Errors from the query or the report, including SQL errors, reach the user only as
            ' this message.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints only the admitted applicants. It starts from the detail rows of plans matching the
    ''' year, plan, round and admission type, adds applicant, programme, quota, Hoc_luc and subject
    ''' combination data, and orders the whole list by total score, highest first, across all
    ''' programmes.
    ''' </summary>
    Private Sub printDanhSachDo_Click(sender As Object, e As EventArgs) Handles printDanhSachDo.Click
        Try
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            ' Same two guards as in the full list. A blank or non-numeric year or plan ends the
            ' click without a message.
            If Not IsNumeric(cmbNam_tuyen_sinh.Text.Trim) Or Not IsNumeric(cmbPhuong_An.Text.Trim) Then Exit Sub
            Dim ID_dot As Integer = cmbDot_tuyen.SelectedValue
            Dim strTitle As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            Dim strSQL As String
            ' So_trung_tuyen shows admitted count over quota, for example 12 and 40 give "12/40".
            ' convert to nvarchar(5) assumes neither number is longer than five digits.
            strSQL = "SELECT NamTotNghiep_THPT,Hoc_luc,Dien_thoai_di_dong,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,Email,Dia_chi_bao_tin,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem"
            ' Detail rows reach the applicant through b.ID, while the other two reports join the
            ' registration table through b.ID_Register.
            strSQL += " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID "
            ' The plan row holds the year, plan, round and Hoc_ba used in WHERE, and also the
            ' quota and admitted count shown in So_trung_tuyen.
            strSQL += "INNER JOIN TS_PhuongAnTuyenSinh c ON a.ID_chi_tieu=c.ID_chi_tieu "
            ' Because this is an inner join, a detail row whose plan's Ma_nganh has no programme
            ' row is left out of the list.
            strSQL += "INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh "
            ' Left joins keep applicants who have no subject combination or Hoc_luc
            ' classification. Those columns come back null.
            strSQL += "LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID "
            strSQL += "LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID "
            ' Only applicants with a detail row under this plan, round, Hoc_ba and year appear, so
            ' this list holds only the admitted.
            strSQL += "WHERE Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND ID_dot_tuyen=" & ID_dot & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim()
            ' GROUP BY lists every selected column, so it removes duplicate rows from the joins
            ' without aggregating anything. A new column in the SELECT must be added here too, or
            ' the query fails.
            strSQL += " GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc,Hoc_luc,Dien_thoai_di_dong,Email,Dia_chi_bao_tin,Chi_tieu,So_thi_sinh_trung_tuyen ORDER BY Tong_diem DESC"
            ' The grouped and sorted table goes to the report as its default view.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' This report class differs from the one the other two buttons use, and it takes only
            ' the plan title, with no separate heading.
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full(dv, strTitle)
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
            ' A query failure, such as a selected column missing from GROUP BY, is shown here as a
            ' message.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the applicants who were not admitted. It runs the full-list query from
    ''' btnTKBTuan_Click, minus any applicant whose record ID appears in a detail row for the same
    ''' year, plan, round and admission type. Applicants are compared by b.ID, the same key the
    ''' detail rows store in ID_thi_sinh.
    ''' </summary>
    Private Sub printThiSinhTruot_Click(sender As Object, e As EventArgs) Handles printThiSinhTruot.Click
        Try
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            ' This check also matters for the exclusion subquery below, which places the year and
            ' plan into the SQL unquoted as well.
            If Not IsNumeric(cmbNam_tuyen_sinh.Text.Trim) Or Not IsNumeric(cmbPhuong_An.Text.Trim) Then Exit Sub
            Dim ID_dot As Integer = cmbDot_tuyen.SelectedValue
            Dim strTitle As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            Dim strSQL As String
            ' This select and its joins copy the full-list query in btnTKBTuan_Click, because both
            ' feed the same report type. A column change must be made in both places.
            strSQL = "SELECT DISTINCT b.ID,b.ID_Register Ma_ho_so,n.Ten_nganh,Ho_ten,Ngay_sinh,CMND,Hoc_luc,b.Diem_xettotnghiep_THPT, Dien_thoai_di_dong,Email, isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong, isnull(Diem_1,0) Diem_NV1,Ma_nganh_1,CASE WHEN isnull(P1.Diem_chuan,0)=0 THEN null else isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV1,P1.Diem_chuan Diem_chuan_NV1, isnull(Diem_2,0) Diem_NV2,Ma_nganh_2,CASE WHEN isnull(P2.Diem_chuan,0)=0 THEN null else isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV2,P2.Diem_chuan Diem_chuan_NV2, isnull(Diem_3,0) Diem_NV3,Ma_nganh_3,CASE WHEN isnull(P3.Diem_chuan,0)=0 THEN null else isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV3,P3.Diem_chuan Diem_chuan_NV3, isnull(Diem_4,0) Diem_NV4,Ma_nganh_4,CASE WHEN isnull(P4.Diem_chuan,0)=0 THEN null else isnull(Diem_4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV4,P4.Diem_chuan Diem_chuan_NV4, isnull(Diem_5,0) Diem_NV5,Ma_nganh_5,CASE WHEN isnull(P5.Diem_chuan,0)=0 THEN null else isnull(Diem_5,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV5,P5.Diem_chuan Diem_chuan_NV5, isnull(Diem_6,0) Diem_NV6,Ma_nganh_6,CASE WHEN isnull(P6.Diem_chuan,0)=0 THEN null else isnull(Diem_6,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) END AS Tong_diem_NV6,P6.Diem_chuan Diem_chuan_NV6 FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register  LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID  INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_1=e.ID  LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID LEFT JOIN TS_DH_Nganhxettuyen n ON a.Ma_nganh_1=n.Ma_nganh LEFT JOIN TS_PhuongAnTuyenSinh P1 ON Nguyen_vong_1=1  AND P1.ID_dot_tuyen=" & ID_dot & " AND P1.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P1.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P1.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_1=P1.Ma_nganh "
            ' P2 to P6 here must stay identical to the joins in btnTKBTuan_Click, so that the two
            ' reports agree on cutoffs and totals.
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P2 ON Nguyen_vong_2=1  AND P2.ID_dot_tuyen=" & ID_dot & " AND P2.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P2.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P2.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_2=P2.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P3 ON Nguyen_vong_3=1  AND P3.ID_dot_tuyen=" & ID_dot & " AND P3.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P3.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P3.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_3=P3.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P4 ON Nguyen_vong_4=1  AND P4.ID_dot_tuyen=" & ID_dot & " AND P4.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P4.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P4.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_4=P4.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P5 ON Nguyen_vong_5=1  AND P5.ID_dot_tuyen=" & ID_dot & " AND P5.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P5.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P5.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_5=P5.Ma_nganh "
            strSQL += "LEFT JOIN TS_PhuongAnTuyenSinh P6 ON Nguyen_vong_6=1  AND P6.ID_dot_tuyen=" & ID_dot & " AND P6.Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND P6.Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & " AND P6.Phuong_an=" & cmbPhuong_An.Text.Trim() & " AND Ma_nganh_6=P6.Ma_nganh "
            ' This excludes every applicant who has any detail row for the same plan, round,
            ' Hoc_ba and year, whatever the major. Its four filters must match the P1..P6 join
            ' filters, or admitted applicants will show up as not admitted.
            strSQL += " WHERE b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Phuong_An=" & cmbPhuong_An.Text.Trim() & " AND ID_dot_tuyen=" & ID_dot & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Nam_tuyen_sinh=" & cmbNam_tuyen_sinh.Text.Trim() & ") "
            ' Sorted by name, in the same order as the full list.
            strSQL += " ORDER BY Ho_ten"
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' Only this heading tells the failed list apart from the full list, since both use the
            ' same report class.
            Dim strTitle_Report As String = "DANH SÁCH THÍ SINH TRƯỢT XÉT TUYỂN THEO HỌC BẠ"
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot(dv, strTitle_Report, strTitle)
            mdlCommon.PrintXtraReport(rpt, False)
        Catch ex As Exception
            ' Failures end here as a message, and no report is printed.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
