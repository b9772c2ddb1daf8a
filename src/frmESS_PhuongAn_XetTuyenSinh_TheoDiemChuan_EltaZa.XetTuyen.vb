Imports ESS_utility.Enumeration
Imports ESS_utility.Systems
Imports ESSConnect.ESessionSystem
Imports ADODB
Imports ESS_utility
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Admits applicants by cutoff score for the chosen round, type and plan. The order matters:
    ''' earlier results are cleared, then first, second and third choices are run in turn. Each
    ''' later pass skips anyone already admitted, so an applicant is placed on the earliest choice
    ''' that admits them.
    ''' </summary>
    Private Sub btnXetTuyen_Click(sender As Object, e As EventArgs) Handles btnXetTuyen.Click
        ' All four selections must have text. Otherwise nothing is cleared or admitted.
        If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
        ' strSQL is reused for every statement the handler sends. Each step assigns it whole just
        ' before the call that runs it, so no text from one statement carries into the next.
        Dim strSQL As String = ""
        Dim nDot_tuyen As Integer = 0
        Dim nType As Integer = 0
        ' The plan number starts at 0, but the guard above already requires text in the plan
        ' combo. So when the delete runs, this variable holds the parsed plan, or CInt has already
        ' thrown and the handler has left with an unhandled error.
        Dim nPhuong_an As Integer = 0
        ' Round and type come from SelectedValue and must convert to Integer.
        nDot_tuyen = CInt(cmbDot_tuyen.SelectedValue)
        ' A type value of 0 is the case that sends every candidate query below to the branch that
        ' takes transcript admission types 5 and 6 together. Any other value is matched exactly.
        ' The round and type numbers go into the SQL text as plain digits through ToString.
        nType = CInt(cmbLoai_Tuyen.SelectedValue)
        ' The plan number is parsed from the combo's text. Text that is not an integer makes CInt
        ' throw before anything is deleted.
        If cmbPhuong_An.Text.Trim <> "" Then nPhuong_an = CInt(cmbPhuong_An.Text)
        ' This removes only detail rows under unlocked quota rows for this round, type and plan.
        ' Results under locked rows stay. Through the NOT IN filters below, they keep those
        ' applicants out of every pass. The delete must run before the passes because every
        ' candidate query treats any existing detail row as an admission.
        strSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu In (Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " And Phuong_An=" + nPhuong_an.ToString + " AND  ID_dot_tuyen=" & nDot_tuyen.ToString & ")"
        ' Quota rows of other plans, rounds or types are not touched. Their detail rows survive,
        ' and because every exclusion filter below is bound to this type, round and plan, those
        ' rows never keep an applicant out of this run.
        mclsDM.Execute(strSQL)
        ' Zeroes the admitted count on the same unlocked rows whose details were just deleted; their
        ' quota (Chi_tieu) stays.
        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set So_thi_sinh_trung_tuyen=0 WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " And Phuong_An=" + nPhuong_an.ToString + " AND  ID_dot_tuyen=" & nDot_tuyen.ToString
        ' The reset uses the same four filters as the delete. Every row that lost its detail rows
        ' also gets a count of 0, and locked rows keep a count that still matches the detail rows
        ' left under them.
        mclsDM.Execute(strSQL)
        ' An error in any pass is shown and ends the run, without the completion message.
        Try
            ' Loaded after the reset, so So_thi_sinh_trung_tuyen is 0 on every row here and the
            ' first-pass counters start from zero.
            strSQL = "Select * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " And Phuong_An=" + nPhuong_an.ToString + " AND  ID_dot_tuyen=" & nDot_tuyen.ToString
            ' Only unlocked quota rows come back, so a locked row never takes a new applicant in
            ' any pass. No ORDER BY is given, so rows are visited in whatever order the database
            ' returns them. When two rows share a Ma_nganh, the one visited first admits every
            ' eligible applicant, and the other finds them already excluded.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' The progress form's two limits are set to the number of quota rows this pass will
            ' visit. Its Close call follows the loop.
            Dim frm As New ESSUtility.frmESS_ProgressBar
            frm.Master_Max = dv.Count
            frm.Slave_Max = dv.Count
            ' Each quota row is finished before the next starts: its cutoff is read, its
            ' candidates are queried, and each admission is inserted and counted. A null
            ' Diem_chuan gives empty text through ToString, so it takes the skip branch like an
            ' empty one.
            For i As Integer = 0 To dv.Count - 1
                ' A row with an empty cutoff or the text "0" admits nobody and is skipped.
                If dv(i)("Diem_chuan").ToString.Trim <> "" Then
                    If dv(i)("Ma_nganh").ToString.Trim = "7340401" Then dv(i)("Ma_nganh") = "7340401"
                    ' Only the exact text "0" is skipped. A stored zero whose text carries
                    ' decimals, for example "0.00", passes this test and reaches CDbl as a cutoff
                    ' of 0. Then every candidate whose total is at least 0 is admitted.
                    If dv(i)("Diem_chuan").ToString.Trim <> "0" Then
                        ' Diem_chuan must convert to Double; a failure here is shown and ends the
                        ' run.
                        Dim _Diem_trung_tuyen As Double = CDbl(dv(i)("Diem_chuan"))
                        ' An error while querying or admitting for one major is shown and ends the
                        ' run.
                        Try
                            ' A null Fix_MonUuTien makes CBool throw; the error is shown and the run
                            ' ends.
                            If CBool(dv(i)("Fix_MonUuTien")) = True Then
                                ' Type 0 takes transcript admission types 5 and 6 together. Any
                                ' other value must equal IDLoaiXetTuyenHocBa exactly. The four
                                ' queries in this block differ only in this filter and in whether
                                ' the priority minimums apply.
                                If nType = 0 Then
                                    ' First-choice candidates for this major when the
                                    ' priority-subject minimums apply. Tong_diem is Diem_1 plus
                                    ' the area bonus plus the group bonus, with each null taken as
                                    ' 0: 22.5 + 0.75 + 1.0 = 24.25. Diem_chenh_to_hop is always 0.
                                    ' Each of the two priority subjects is checked only when its
                                    ' ID is set; the applicant's TBCM in that subject must then
                                    ' reach Diem_Mon_UuTien1 or Diem_Mon_UuTien2. A missing score
                                    ' row leaves TBCM null, the comparison is not true, and the
                                    ' applicant is dropped. Anyone with a detail row for this
                                    ' type, round, plan and year is excluded. ID_thi_sinh_PA must
                                    ' be non-null there, because one null in a NOT IN subquery
                                    ' makes the test fail for every applicant. Rows come highest
                                    ' total first, with ties broken by the two priority-subject
                                    ' scores.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                                        & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                                        & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                                        & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                                        & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                                        & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                                        & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_1" _
                                                        & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa in (5,6) AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                                        "AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                                        "and (ISNULL(TH.IdMonChinh, 0) = 0 or (ISNULL(TH.IdMonChinh, 0) != 0 and monChinh1.TBCM >= TH.Diem_Mon_UuTien1)) " +
                                                        " and (ISNULL(TH.IdMonChinh2, 0) = 0 or (ISNULL(TH.IdMonChinh2, 0) != 0 and monChinh2.TBCM >= TH.Diem_Mon_UuTien2))  " +
                                                        "AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                                        & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                Else
                                    ' Priority version for a single admission type.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                                        & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                                        & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                                        & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                                        & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                                        & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                                        & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_1" _
                                                        & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa=" + nType.ToString + " AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                                        "AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                                        "and (ISNULL(TH.IdMonChinh, 0) = 0 or (ISNULL(TH.IdMonChinh, 0) != 0 and monChinh1.TBCM >= TH.Diem_Mon_UuTien1)) " +
                                                        " and (ISNULL(TH.IdMonChinh2, 0) = 0 or (ISNULL(TH.IdMonChinh2, 0) != 0 and monChinh2.TBCM >= TH.Diem_Mon_UuTien2))  " +
                                                        "AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                                        & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                End If
                            Else
                                ' With Fix_MonUuTien false, the priority-subject minimums are
                                ' dropped. This test still chooses between the combined types 5
                                ' and 6 and the single type held in nType, the same way as in the
                                ' priority branch above.
                                If nType = 0 Then
                                    ' Same candidate set as the priority version, but without the
                                    ' priority-subject minimums. DiemMonChinh1 and DiemMonChinh2
                                    ' are still selected, so the tie-break order is unchanged. The
                                    ' joins to TS_DH_Nganhxettuyen and TS_DH_GroupTohopmon are
                                    ' inner, so a combination with no group row for the major's
                                    ' Group_tohopmon is still excluded.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                                        & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                                        & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                                        & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                                        & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                                        & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                                        & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_1" _
                                                        & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa in (5,6) AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                                        "AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                                        "AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                                        & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                Else
                                    ' Non-priority version for a single admission type.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                                        & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                                        & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                                        & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                                        & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                                        & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                                        & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_1" _
                                                        & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                                        & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa=" + nType.ToString + " AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                                        "AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                                        "AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                                        & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                End If
                            End If

                            ' The candidate list is read once for this quota row, before any
                            ' insert for it, so admitting applicants below does not shrink this
                            ' list. The NOT IN filters see only the detail rows that exist when
                            ' the query runs: those under locked rows and those written for
                            ' earlier quota rows in this run.
                            Dim _Data_select As DataTable = mclsDM.LoadDanhMuc(strSQL)
                            ' This is the running total for this quota row. It starts from the
                            ' stored count, so each pass adds to what the earlier passes wrote.
                            Dim _So_Thi_Sinh_Da_Trung_Tuyen As Integer = CInt(dv(i)("So_thi_sinh_trung_tuyen"))
                            ' Rows arrive highest total first, so the admitted applicants form a
                            ' leading run, and the loop still walks the rest, which all fail the
                            ' test. For example, with a cutoff of 24.25 and totals of 26.00, 24.25
                            ' and 24.00, the first two are admitted and the counter goes from 0 to
                            ' 2.
                            For j As Integer = 0 To _Data_select.Rows.Count - 1
                                Dim is_contiue As Boolean = False
                                ' Admission depends only on the cutoff. A total equal to
                                ' Diem_chuan is admitted (24.25 against a cutoff of 24.25), and
                                ' Chi_tieu is not consulted, so every applicant at or above the
                                ' cutoff is taken.
                                If _Diem_trung_tuyen <= _Data_select.Rows(j)("Tong_diem") Then
                                    ' An error for one applicant is shown and ends the run.
                                    Try
                                        ' Builds the applicant's per-subject scores for the
                                        ' first-choice combination. ID_tohopmon holds
                                        ' comma-separated subject IDs. The inner part keeps only
                                        ' subjects that have a score row for this applicant and
                                        ' registration, so a subject without one drops out of the
                                        ' detail string instead of appearing as 0. The joined part
                                        ' numbers the split IDs as STT, and the result is sorted
                                        ' by it. The scalar subquery fed to SplitString must
                                        ' return a single row. If the applicant has more than one
                                        ' first-choice registration for this round and major, SQL
                                        ' Server raises an error, which is shown and ends the run.
                                        strSQL = "" _
                                                & "select  a.* from " _
                                                & "(select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon from TS_DH_Dangky_nguyenvong a " _
                                                & "join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "join TS_DH_Nganhxettuyen c on a.Ma_nganh_1 = c.Ma_nganh " _
                                                & "join TS_DH_Tohopmon e on a.To_hop_mon_1 = e.ID " _
                                                & "join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') ) and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "join TS_DH_MonhocTHPT i on i.ID = f.ID_mon " _
                                                & "where Ma_nganh_1= N'" & SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) & "' " _
                                                & "AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & _Data_select.Rows(j)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_1=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_1= N'" & SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) & "' AND e.ID_thi_sinh = " & _Data_select.Rows(j)("ID_thi_sinh") & "), ',')) g on g.ID_ = a.ID_mon order by g.STT"

                                        ' The detail string starts empty for each admitted
                                        ' applicant, so no score from the previous candidate
                                        ' carries over.
                                        Dim _Diem_chi_tiet As String = ""
                                        ' The result has one row for each subject of the
                                        ' combination that has a score row for this applicant and
                                        ' registration. If it is empty, the loop below does
                                        ' nothing, _Diem_chi_tiet stays empty, and the insert
                                        ' still runs with an empty Diem_chi_tiet.
                                        Dim _Data_DiemChiTiet As DataTable = mclsDM.LoadDanhMuc(strSQL)
                                        ' Below, each subject's rounded value is built three times
                                        ' with the same 0.00001 nudge: for _Diem, for the test
                                        ' against 10, and for FormatNumber. A change to the nudge
                                        ' or to the rounding must be made in all three, or the
                                        ' test and the written text can disagree.
                                        For k As Integer = 0 To _Data_DiemChiTiet.Rows.Count - 1
                                            ' Adding 0.00001 before rounding to two places lifts
                                            ' values stored a hair below a midpoint, and it also
                                            ' overrides the default round-half-to-even of
                                            ' Math.Round. For example, 7.125 becomes 7.12501 and
                                            ' rounds to 7.13, where plain Math.Round would give
                                            ' 7.12. TBCM is never null here because the query
                                            ' selects isnull(TBCM,0), so the empty-text branch of
                                            ' IIf does not fire.
                                            Dim _Diem As String = Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2).ToString
                                            ' A rounded score of exactly 10 is written as "10".
                                            ' Every other score goes through FormatNumber with two
                                            ' decimals, so 8.5 becomes "8.50". FormatNumber takes
                                            ' its decimal separator from the current regional
                                            ' settings.
                                            If Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2) = 10 Then
                                                ' _Diem is a String, so assigning the number 10
                                                ' stores the text "10" with no decimals. A stored
                                                ' 9.995 becomes 9.99501 after the nudge, rounds to
                                                ' 10.00, and also lands here as "10".
                                                _Diem = 10
                                            Else : _Diem = FormatNumber(Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2), 2).ToString
                                            End If
                                            ' Scores are joined with " | " in STT order, for
                                            ' example "8.50 | 10 | 7.13".
                                            If _Diem_chi_tiet.Trim = "" Then
                                                ' The first score starts the string with no
                                                ' separator in front.
                                                _Diem_chi_tiet = _Diem
                                            Else
                                                ' Each further score is appended after " | ", so a
                                                ' three-subject combination gives two separators. A
                                                ' subject missing from the query result leaves no
                                                ' empty slot between its neighbours.
                                                _Diem_chi_tiet = _Diem_chi_tiet + " | " + _Diem
                                            End If
                                        Next

                                        ' Nguyen_vong 1 marks a first-choice admission, and the
                                        ' later passes exclude on it. Diem is written to both
                                        ' Diem_to_hop and Diem, and Tong_diem is rounded to two
                                        ' places.
                                        strSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                                & "VALUES (" & ConvertNumberSQL(_Data_select.Rows(j)("Diem")) & "," & _Data_select.Rows(j)("ID_thi_sinh").ToString.Trim & "," & dv(i)("ID_chi_tieu") & ",N'" & SqlLiteral(_Data_select.Rows(j)("Ma_ho_so").ToString.Trim) & "',1," & ConvertNumberSQL(_Data_select.Rows(j)("Diem")) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(_Data_select.Rows(j)("Tong_diem"), 2)) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_chenh_to_hop")) & "," & _Data_select.Rows(j)("To_hop_mon_1") & ",'" & SqlLiteral(_Diem_chi_tiet) & "')"
                                        ' Numeric values pass through ConvertNumberSQL. Ma_ho_so
                                        ' goes in as an N'...' literal and Diem_chi_tiet as a
                                        ' plain '...' literal, both escaped by SqlLiteral.
                                        ' ID_thi_sinh, ID_chi_tieu and To_hop_mon_1 are written as
                                        ' they stand. Once this row exists, the applicant matches
                                        ' the NOT IN filters of every later candidate query in
                                        ' this run.
                                        mclsDM.Execute(strSQL)
                                        ' The counter moves only after the insert returns. If the
                                        ' insert throws, the Catch leaves the handler before the
                                        ' count changes.
                                        _So_Thi_Sinh_Da_Trung_Tuyen += 1
                                        ' The count is stored after each insert so that it stays
                                        ' in step with the detail rows already written for this
                                        ' quota row.
                                        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & _So_Thi_Sinh_Da_Trung_Tuyen & " WHERE ID_chi_tieu=" & dv(i)("ID_chi_tieu")
                                        ' The shown code opens no transaction around these
                                        ' statements. If the run stops at an error, the detail
                                        ' rows and counts written so far stay in place, and the
                                        ' next click clears the unlocked ones again with the
                                        ' delete at the start.
                                        mclsDM.Execute(strSQL)
                                    Catch ex As Exception
                                        ' ex.Message is shown as it stands. The message does not
                                        ' say which applicant or quota row failed, so that has to
                                        ' be found from the data written so far.
                                        ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                        ' Exit Sub leaves the whole handler. The remaining
                                        ' applicants, quota rows and passes are skipped, the
                                        ' completion message is not shown, and cmbLoai_Tuyen keeps
                                        ' its selection.
                                        Exit Sub
                                    End Try
                                End If
                            Next
                        Catch ex As Exception
                            ' Reached when building or running this quota row's candidate query
                            ' fails, including the CBool on a null Fix_MonUuTien. Applicants
                            ' already admitted for earlier rows in this pass stay written.
                            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            ' Ending here also skips the later quota rows and the second and third
                            ' passes.
                            Exit Sub
                        End Try
                    End If
                End If
            Next
            ' Reached only when every quota row of the first pass has finished without an error.
            ' The second pass then starts from a fresh load of the quota rows.
            frm.Close()
        Catch ex As Exception
            ' This outer Catch takes failures that occur outside the per-row Try, such as the
            ' quota-row load or a Diem_chuan that CDbl cannot convert.
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' The second and third passes are skipped. The first-choice rows written before the
            ' error remain in the detail table.
            Exit Sub
        End Try
        ' The second pass runs only if the first reached its end, because every error path above
        ' leaves the handler.
        Try
            ' The quota rows are reloaded instead of reusing the first pass's view, so
            ' So_thi_sinh_trung_tuyen already includes first-choice admissions and this pass's
            ' counter continues from them. For example, 12 admitted on first choice plus 3 on
            ' second gives 15.
            strSQL = "Select * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " And Phuong_An=" + nPhuong_an.ToString + " AND  ID_dot_tuyen=" & nDot_tuyen.ToString
            ' Unlike the first and third passes, this pass builds no progress form. It reads the
            ' same unlocked rows with the same four filters.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' In this pass, each quota row is matched against applicants whose second choice,
            ' Ma_nganh_2, is the row's major.
            For i As Integer = 0 To dv.Count - 1
                ' The same empty-cutoff and "0" rules as in the first pass decide whether the row
                ' is considered at all.
                If dv(i)("Diem_chuan").ToString.Trim <> "" Then
                    If dv(i)("Diem_chuan").ToString.Trim <> "0" Then
                        ' As in the first pass, a failing conversion here is shown and ends the
                        ' run.
                        Dim _Diem_trung_tuyen As Double = CDbl(dv(i)("Diem_chuan"))
                        Try
                            ' The flag is read inside this Try, so a null Fix_MonUuTien ends the
                            ' run through the Catch of this quota row rather than the outer one.
                            If CBool(dv(i)("Fix_MonUuTien")) = True Then
                                ' The priority minimums used here come from the group row that
                                ' joins the second-choice combination to the major's
                                ' Group_tohopmon. That row can differ from the one the same
                                ' applicant met on first choice.
                                If nType = 0 Then
                                    ' Second-choice candidates follow the first-pass rules, using
                                    ' Diem_2, To_hop_mon_2 and Ma_nganh_2. The first NOT IN drops
                                    ' applicants admitted under this type, plan and round on
                                    ' choice 1 or 2. The second drops anyone with a detail row for
                                    ' this type, round, plan and year.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_2,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_2,isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_2=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_2" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa in (5,6) AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_2=1 And a.Ma_nganh_2=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "and (ISNULL(TH.IdMonChinh, 0) = 0 or (ISNULL(TH.IdMonChinh, 0) != 0 and monChinh1.TBCM >= TH.Diem_Mon_UuTien1)) " +
                                            " and (ISNULL(TH.IdMonChinh2, 0) = 0 or (ISNULL(TH.IdMonChinh2, 0) != 0 and monChinh2.TBCM >= TH.Diem_Mon_UuTien2))  " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=2) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                Else
                                    ' Second choice, priority version, single type.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_2,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_2,isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_2=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_2" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa=" + nType.ToString + " AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_2=1 And a.Ma_nganh_2=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "and (ISNULL(TH.IdMonChinh, 0) = 0 or (ISNULL(TH.IdMonChinh, 0) != 0 and monChinh1.TBCM >= TH.Diem_Mon_UuTien1)) " +
                                            " and (ISNULL(TH.IdMonChinh2, 0) = 0 or (ISNULL(TH.IdMonChinh2, 0) != 0 and monChinh2.TBCM >= TH.Diem_Mon_UuTien2))  " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=2) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                End If
                            Else
                                ' Fix_MonUuTien false for the second choice. The nType test picks
                                ' between the combined types 5 and 6 and the single type, as in
                                ' the branches above.
                                If nType = 0 Then
                                    ' Second choice without priority minimums, types 5 and 6.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_2,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_2,isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_2=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_2" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa in (5,6) AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_2=1 And a.Ma_nganh_2=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=2) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                Else
                                    ' Second choice without priority minimums, single type.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_2,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_2,isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_2=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_2" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa=" + nType.ToString + " AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_2=1 And a.Ma_nganh_2=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=2) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                End If
                            End If

                            ' The list holds applicants not yet admitted under this type, round
                            ' and plan at the moment of the query. Anyone taken on first choice,
                            ' and anyone taken on second choice for an earlier quota row in this
                            ' pass, is absent.
                            Dim _Data_select As DataTable = mclsDM.LoadDanhMuc(strSQL)
                            ' Starts from the count that already includes first-choice admissions.
                            Dim _So_Thi_Sinh_Da_Trung_Tuyen As Integer = CInt(dv(i)("So_thi_sinh_trung_tuyen"))
                            ' Rows again come highest Tong_diem first, now built from Diem_2, so
                            ' the admitted applicants form a leading run.
                            For j As Integer = 0 To _Data_select.Rows.Count - 1
                                Dim is_contiue As Boolean = False
                                ' The cutoff is this row's own Diem_chuan, the same value
                                ' first-choice applicants of the major were held to. For example,
                                ' a second-choice total of 23.5 against a cutoff of 24.0 is turned
                                ' away.
                                If _Diem_trung_tuyen <= _Data_select.Rows(j)("Tong_diem") Then
                                    Try
                                        ' Per-subject scores for the second-choice combination.
                                        ' The same single-registration requirement applies as in
                                        ' the first pass.
                                        strSQL = "" _
         & "select  a.* from " _
         & "(select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon from TS_DH_Dangky_nguyenvong a " _
         & "join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so " _
         & "join TS_DH_Nganhxettuyen c on a.Ma_nganh_2 = c.Ma_nganh " _
         & "join TS_DH_Tohopmon e on a.To_hop_mon_2 = e.ID " _
         & "join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') ) and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so " _
         & "join TS_DH_MonhocTHPT i on i.ID = f.ID_mon " _
         & "where Ma_nganh_2= N'" & SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) & "' " _
         & "AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & _Data_select.Rows(j)("ID_thi_sinh") & " ) as a " _
         & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
         & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_2=f.ID " _
         & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
         & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_2= N'" & SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) & "' AND e.ID_thi_sinh = " & _Data_select.Rows(j)("ID_thi_sinh") & "), ',')) g on g.ID_ = a.ID_mon order by g.STT"

                                        ' Reset for each applicant, so scores never carry over
                                        ' between candidates.
                                        Dim _Diem_chi_tiet As String = ""
                                        ' For a second-choice applicant, the subjects come from
                                        ' To_hop_mon_2, while the scores come from the same
                                        ' per-subject table as in the first pass.
                                        Dim _Data_DiemChiTiet As DataTable = mclsDM.LoadDanhMuc(strSQL)
                                        For k As Integer = 0 To _Data_DiemChiTiet.Rows.Count - 1
                                            ' Uses the same 0.00001 nudge and two-place formatting
                                            ' as the first pass.
                                            Dim _Diem As String = Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2).ToString
                                            ' As in the first pass, a rounded 10 is written as
                                            ' "10" and every other value with two decimals. For
                                            ' example, 7.999996 becomes 8.000006 after the nudge,
                                            ' rounds to 8.00, and is written as "8.00".
                                            If Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2) = 10 Then
                                                _Diem = 10
                                            Else : _Diem = FormatNumber(Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2), 2).ToString
                                            End If
                                            If _Diem_chi_tiet.Trim = "" Then
                                                _Diem_chi_tiet = _Diem
                                            Else
                                                ' Later scores follow a " | " separator in the order
                                                ' the query returned them.
                                                _Diem_chi_tiet = _Diem_chi_tiet + " | " + _Diem
                                            End If
                                        Next

                                        ' Nguyen_vong 2 is matched by the Nguyen_vong<=3 filter in
                                        ' the third pass.
                                        strSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                                & "VALUES (" & ConvertNumberSQL(_Data_select.Rows(j)("Diem")) & "," & _Data_select.Rows(j)("ID_thi_sinh").ToString.Trim & "," & dv(i)("ID_chi_tieu") & ",N'" & SqlLiteral(_Data_select.Rows(j)("Ma_ho_so").ToString.Trim) & "',2," & ConvertNumberSQL(_Data_select.Rows(j)("Diem")) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(_Data_select.Rows(j)("Tong_diem"), 2)) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_chenh_to_hop")) & "," & _Data_select.Rows(j)("To_hop_mon_2") & ",'" & SqlLiteral(_Diem_chi_tiet) & "')"
                                        ' To_hop_mon_2 is stored as ID_to_hop_mon, so the detail
                                        ' row records the combination the second choice was scored
                                        ' on, not the first-choice one.
                                        mclsDM.Execute(strSQL)
                                        ' The counter continues from the stored count. For
                                        ' example, 12 from the first pass becomes 13 after the
                                        ' first second-choice admission to this row.
                                        _So_Thi_Sinh_Da_Trung_Tuyen += 1
                                        ' The update overwrites the stored count with the running
                                        ' total instead of adding to it. That works only because
                                        ' the total started from the count reloaded at the start
                                        ' of this pass.
                                        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & _So_Thi_Sinh_Da_Trung_Tuyen & " WHERE ID_chi_tieu=" & dv(i)("ID_chi_tieu")
                                        ' Written after each insert, so the stored count and the
                                        ' detail rows of this quota row move together.
                                        mclsDM.Execute(strSQL)
                                    Catch ex As Exception
                                        ' The failing applicant's error is shown as it stands, and
                                        ' nothing is written for that applicant beyond what
                                        ' succeeded before the error.
                                        ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                        ' Leaving here skips the rest of the second pass and the
                                        ' whole third pass. The completion message is not shown.
                                        Exit Sub
                                    End Try
                                End If
                            Next
                        Catch ex As Exception
                            ' Reached when this quota row's second-choice query, or its flag read,
                            ' fails. Admissions from the first pass and from earlier rows in this
                            ' pass stay written.
                            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            ' The third pass does not run after this exit.
                            Exit Sub
                        End Try
                    End If
                End If
            Next
        Catch ex As Exception
            ' Catches failures outside the per-row Try in the second pass, such as the reload or a
            ' cutoff CDbl cannot convert.
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' The handler ends with first-choice and any second-choice admissions already in
            ' place.
            Exit Sub
        End Try
        ' The third pass runs only if both earlier passes reached their ends without an error.
        Try
            ' Reloaded again, so the counts include both earlier passes.
            strSQL = "Select * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " And Phuong_An=" + nPhuong_an.ToString + " AND  ID_dot_tuyen=" & nDot_tuyen.ToString
            ' The counts here include both earlier passes. For example, 12 first-choice and 3
            ' second-choice admissions give 15, and third-choice admissions continue from there.
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            ' A new progress form is built for this pass, sized to the quota rows just loaded. The
            ' first pass's form was closed after its own loop.
            Dim frm As New ESSUtility.frmESS_ProgressBar
            frm.Master_Max = dv.Count
            frm.Slave_Max = dv.Count
            ' Each quota row is now matched against applicants whose third choice, Ma_nganh_3, is
            ' the row's major.
            For i As Integer = 0 To dv.Count - 1
                If dv(i)("Diem_chuan").ToString.Trim <> "" Then
                    ' Rows with an empty cutoff or the exact text "0" are skipped here as in the
                    ' earlier passes.
                    If dv(i)("Diem_chuan").ToString.Trim <> "0" Then
                        ' A failing conversion here is shown and ends the run.
                        Dim _Diem_trung_tuyen As Double = CDbl(dv(i)("Diem_chuan"))
                        Try
                            If CBool(dv(i)("Fix_MonUuTien")) = True Then
                                ' Third choice with the priority-subject minimums. The combined
                                ' types 5 and 6 are taken when nType is 0.
                                If nType = 0 Then
                                    ' Third-choice candidates use Diem_3, To_hop_mon_3 and
                                    ' Ma_nganh_3. Nguyen_vong<=3 together with the year-bound
                                    ' filter keeps out anyone admitted on an earlier choice or
                                    ' earlier in this pass.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_3,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_3,isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_3=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_3" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa in (5,6) AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_3=1 And a.Ma_nganh_3=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "and (ISNULL(TH.IdMonChinh, 0) = 0 or (ISNULL(TH.IdMonChinh, 0) != 0 and monChinh1.TBCM >= TH.Diem_Mon_UuTien1)) " +
                                            " and (ISNULL(TH.IdMonChinh2, 0) = 0 or (ISNULL(TH.IdMonChinh2, 0) != 0 and monChinh2.TBCM >= TH.Diem_Mon_UuTien2))  " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=3) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                Else
                                    ' Third choice, priority version, single type.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_3,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_3,isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_3=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_3" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa=" + nType.ToString + " AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_3=1 And a.Ma_nganh_3=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "and (ISNULL(TH.IdMonChinh, 0) = 0 or (ISNULL(TH.IdMonChinh, 0) != 0 and monChinh1.TBCM >= TH.Diem_Mon_UuTien1)) " +
                                            " and (ISNULL(TH.IdMonChinh2, 0) = 0 or (ISNULL(TH.IdMonChinh2, 0) != 0 and monChinh2.TBCM >= TH.Diem_Mon_UuTien2))  " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=3) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                End If
                            Else
                                ' Fix_MonUuTien false for the third choice. The nType test again
                                ' picks the admission-type filter.
                                If nType = 0 Then
                                    ' Third choice without priority minimums, types 5 and 6.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_3,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_3,isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_3=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_3" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa in (5,6) AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_3=1 And a.Ma_nganh_3=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=3) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                Else
                                    ' Third choice without priority minimums, single type.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_3,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,0 Diem_chenh_to_hop" _
                                            & ",a.To_hop_mon_3,isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " +
                                                        " , TH.IdMonChinh, monChinh1.TBCM DiemMonChinh1, TH.Diem_Mon_UuTien1" +
                                                        " , TH.IdMonChinh2, monChinh2.TBCM DiemMonChinh2, TH.Diem_Mon_UuTien2 " +
                                                        "FROM TS_DH_Dangky_nguyenvong a " _
                                            & "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " _
                                            & "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " _
                                            & "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " _
                                            & "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " _
                                            & "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_3=e.ID " _
                                            & " join TS_DH_Nganhxettuyen nganh on nganh.Ma_nganh = a.Ma_nganh_3" _
                                            & " join TS_DH_GroupTohopmon TH on e.ID = TH.ID_tohopmon and TH.Group_tohopmon = nganh.Group_tohopmon" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh1 on monChinh1.ID_mon = TH.IdMonChinh and monChinh1.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " left join TS_DH_Diemthanhphan_monhoc monChinh2 on monChinh2.ID_mon = TH.IdMonChinh2 and monChinh2.ID_thi_sinh = a.ID_thi_sinh" _
                                            & " WHERE THEO_THPT=0 AND IDLoaiXetTuyenHocBa=" + nType.ToString + " AND b.issubmit =1 AND ID_dot_TuyenSinh=" + nDot_tuyen.ToString + "  " +
                                            "AND Nguyen_vong_3=1 And a.Ma_nganh_3=N'" + SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) + "' " +
                                            "AND t.ID_thi_sinh not in (SELECT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND Phuong_an=" + nPhuong_an.ToString + " AND ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " And Nguyen_vong<=3) " _
                                            & " AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE ID_hinh_thuc_tuyen_sinh=" + nType.ToString + " AND b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " _
                                            & "ORDER BY Tong_diem DESC, DiemMonChinh1 desc, DiemMonChinh2 desc"
                                End If
                            End If

                            ' The list is read once per quota row. Applicants placed on any
                            ' earlier choice, or for an earlier quota row in this pass, are absent
                            ' from it.
                            Dim _Data_select As DataTable = mclsDM.LoadDanhMuc(strSQL)
                            ' Starts from the count that includes the first two passes.
                            Dim _So_Thi_Sinh_Da_Trung_Tuyen As Integer = CInt(dv(i)("So_thi_sinh_trung_tuyen"))
                            ' As before, totals built from Diem_3 arrive highest first, and the
                            ' loop walks every row of the list.
                            For j As Integer = 0 To _Data_select.Rows.Count - 1
                                Dim is_contiue As Boolean = False
                                ' A total equal to the cutoff is admitted here too. For example,
                                ' 22.00 against a cutoff of 22.00 passes, and 21.99 does not.
                                If _Diem_trung_tuyen <= _Data_select.Rows(j)("Tong_diem") Then
                                    Try
                                        ' Per-subject scores for the third-choice combination, in
                                        ' STT order.
                                        strSQL = "" _
         & "select  a.* from " _
         & "(select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon from TS_DH_Dangky_nguyenvong a " _
         & "join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so " _
         & "join TS_DH_Nganhxettuyen c on a.Ma_nganh_3= c.Ma_nganh " _
         & "join TS_DH_Tohopmon e on a.To_hop_mon_3 = e.ID " _
         & "join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') ) and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so " _
         & "join TS_DH_MonhocTHPT i on i.ID = f.ID_mon " _
         & "where Ma_nganh_3= N'" & SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) & "' " _
         & "AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & _Data_select.Rows(j)("ID_thi_sinh") & " ) as a " _
         & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
         & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_3=f.ID " _
         & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
         & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_3= N'" & SqlLiteral(dv(i)("Ma_nganh").ToString.Trim) & "' AND e.ID_thi_sinh = " & _Data_select.Rows(j)("ID_thi_sinh") & "), ',')) g on g.ID_ = a.ID_mon order by g.STT"

                                        ' Reset for each applicant, so no score carries over from
                                        ' the previous candidate.
                                        Dim _Diem_chi_tiet As String = ""
                                        ' Subjects come from To_hop_mon_3. An applicant with more
                                        ' than one third-choice registration for this round and
                                        ' major makes the scalar subquery fail, and the error ends
                                        ' the run.
                                        Dim _Data_DiemChiTiet As DataTable = mclsDM.LoadDanhMuc(strSQL)
                                        For k As Integer = 0 To _Data_DiemChiTiet.Rows.Count - 1
                                            ' Uses the same 0.00001 nudge and two-place formatting
                                            ' as the first pass.
                                            Dim _Diem As String = Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2).ToString
                                            ' As in the earlier passes, a value that rounds to
                                            ' exactly 10 is written as "10", and every other value
                                            ' with two decimals through FormatNumber.
                                            If Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2) = 10 Then
                                                ' Stored as the text "10", since _Diem is a String.
                                                _Diem = 10
                                            Else : _Diem = FormatNumber(Math.Round(IIf(_Data_DiemChiTiet.Rows(k)("TBCM").ToString.Trim = "", 0, _Data_DiemChiTiet.Rows(k)("TBCM") + 0.00001), 2), 2).ToString
                                            End If
                                            If _Diem_chi_tiet.Trim = "" Then
                                                _Diem_chi_tiet = _Diem
                                            Else
                                                ' Later scores follow a " | " separator, for example
                                                ' "6.75 | 8.00 | 10".
                                                _Diem_chi_tiet = _Diem_chi_tiet + " | " + _Diem
                                            End If
                                        Next

                                        ' Nguyen_vong 3 records a third-choice admission.
                                        strSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                                & "VALUES (" & ConvertNumberSQL(_Data_select.Rows(j)("Diem")) & "," & _Data_select.Rows(j)("ID_thi_sinh").ToString.Trim & "," & dv(i)("ID_chi_tieu") & ",N'" & SqlLiteral(_Data_select.Rows(j)("Ma_ho_so").ToString.Trim) & "',3," & ConvertNumberSQL(_Data_select.Rows(j)("Diem")) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(_Data_select.Rows(j)("Tong_diem"), 2)) & "," & ConvertNumberSQL(_Data_select.Rows(j)("Diem_chenh_to_hop")) & "," & _Data_select.Rows(j)("To_hop_mon_3") & ",'" & SqlLiteral(_Diem_chi_tiet) & "')"
                                        ' To_hop_mon_3 is stored as ID_to_hop_mon, and Nguyen_vong
                                        ' is 3, so the detail row shows which choice placed the
                                        ' applicant.
                                        mclsDM.Execute(strSQL)
                                        ' The counter continues from the total reloaded at the
                                        ' start of this pass. For example, 15 becomes 16 after the
                                        ' first third-choice admission to this row.
                                        _So_Thi_Sinh_Da_Trung_Tuyen += 1
                                        ' The stored count is overwritten with the running total,
                                        ' which holds because the total started from the count
                                        ' reloaded at the start of this pass.
                                        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & _So_Thi_Sinh_Da_Trung_Tuyen & " WHERE ID_chi_tieu=" & dv(i)("ID_chi_tieu")
                                        ' Each update follows its insert, so a stop at any point
                                        ' leaves the count equal to the detail rows written for
                                        ' this quota row.
                                        mclsDM.Execute(strSQL)
                                    Catch ex As Exception
                                        ' The error is shown as it stands, without naming the
                                        ' applicant or quota row.
                                        ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                                        ' Leaving here skips the remaining third-choice admissions
                                        ' and the completion message.
                                        Exit Sub
                                    End Try
                                End If
                            Next
                        Catch ex As Exception
                            ' Reached when this quota row's third-choice query or flag read fails.
                            ' Admissions from all earlier work stay written.
                            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                            ' The completion message is not shown, and cmbLoai_Tuyen keeps its
                            ' selection.
                            Exit Sub
                        End Try
                    End If
                End If
            Next
            ' Reached only when every quota row of the third pass has finished without an error.
            frm.Close()
        Catch ex As Exception
            ' Catches failures outside the per-row Try in the third pass, such as the reload or a
            ' cutoff CDbl cannot convert.
            ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' The handler ends with the first- and second-choice admissions and any third-choice
            ' ones already in place.
            Exit Sub
        End Try
        ' Shown once, after all three passes have run without an error.
        Call ThongBao("Bạn đã xét tuyển theo Điểm chuẩn xong!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
        ' Clearing the type means the next click stops at the guard until a type is chosen again.
        cmbLoai_Tuyen.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted T-SQL literal: a'b becomes a''b.
    ''' Nothing becomes an empty string. It adds no surrounding quotes, so callers must supply them.
    ''' </summary>
    Private Shared Function SqlLiteral(value As String) As String
        ' Every caller passes either the result of ToString.Trim or a string built up from "", so
        ' in those calls the value is never Nothing.
        If value Is Nothing Then Return ""
        ' Doubling single quotes is the only change. Other characters, including Unicode text
        ' placed inside an N'...' literal, pass through unchanged, so it's becomes it''s.
        Return value.Replace("'", "''")
    End Function

End Class
