' Runs a supplementary admission by cut-off score for the selected year, plan and round, and
' writes the admitted candidates into TS_PhuongAn_TuyenSinh_ChiTiet. The click handler makes six
' passes in a fixed order, one for each choice number from 1 to 6. Each pass walks the unlocked
' quota rows of TS_PhuongAnTuyenSinh that match the form's filters, loads the candidates who
' listed that quota's major at that choice, ranks them by total score and admits every one whose
' total reaches Diem_chuan. Each admission inserts a detail row tagged with the choice number and
' then rewrites the quota's So_thi_sinh_trung_tuyen, so the stored count grows one admission at a
' time. Passes 2 to 6 skip anyone who already holds a detail row at an equal or lower choice
' number under the same filters, which is why the passes must run in ascending order.
Imports System.Data.SqlClient
Imports ESS.Utilities.FlexcelUtil
Imports C1.Win.C1FlexGrid
Imports ESS.Utilities
Imports ESS.Data.Core
Imports ESS.Utilities.Extensions
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
    Inherits Form


#Region "Xếp lớp"


    ''' <summary>
    ''' Needs the round, year and plan combos filled in, and reads the two option buttons
    ''' optXetTheo_TrungHocPTQG and optCheckNganh. It works directly on the database through mclsDM
    ''' and keeps no state between clicks. A second click does not insert duplicates for the same
    ''' quota, because every candidate query leaves out IDs that already have a detail row for that
    ''' quota.
    ''' </summary>
    Private Sub btnXetTuyen_BoSung_Click(sender As Object, e As EventArgs) Handles btnXetTuyen_BoSung.Click
        ' The outer block catches anything a pass does not handle itself, such as a failed
        ' text-to-Integer conversion below or an error in the refresh call at the end, and it ends
        ' the handler without showing a message.
        Try
            ' Or evaluates all three tests. A blank combo ends the handler silently, before
            ' anything is read or written.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            ' Despite its prefix, this variable holds the round's integer ID taken from
            ' SelectedValue. That ID is spliced into every query as ID_dot_tuyen.
            Dim strDot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim strSql As String = ""
            Dim intPhuong_An As Integer = 0
            Dim intNam_tuyen_sinh As Integer = 0
            ' The guard above already rules out blank text. Converting non-numeric text to Integer
            ' throws, and that exception reaches the outer Catch, which shows nothing.
            If cmbPhuong_An.Text.Trim <> "" Then
                intPhuong_An = cmbPhuong_An.Text
            End If


            If cmbNam_tuyen_sinh.Text.Trim <> "" Then
                intNam_tuyen_sinh = cmbNam_tuyen_sinh.Text.Trim
            End If

#Region "Nguyện vọng 1"
            ' Each choice has its own Try, so an exception stops the rest of that pass. The error
            ' is shown and the run ends there. Rows already inserted stay in place.
            Try
                ' Loads the quota rows for pass 1: unlocked rows with the matching year, plan and
                ' round, and with Hoc_ba set to 0 while optXetTheo_TrungHocPTQG is checked and 1
                ' otherwise. The same filter set is repeated in every pass and in the exclusion
                ' subqueries, so changing only one copy makes the passes disagree about which
                ' quotas and admissions count.
                strSql = "Select * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 And Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(strSql).DefaultView
                For i As Integer = 0 To dtChiTieu.Count - 1
                    ' Pass 1 leaves a quota untouched when its Diem_chuan text is empty (DBNull
                    ' gives empty text) or exactly 0. Only the quotas that pass this check go on
                    ' to the candidate query.
                    If dtChiTieu(i)("Diem_chuan").ToString.Trim = "" Or dtChiTieu(i)("Diem_chuan").ToString.Trim = "0" Then
                    Else
                        ' The cut-off is converted to Double once per quota. Every candidate of
                        ' that quota is compared against this local value.
                        Dim dblDiem_chuan As Double = dtChiTieu(i)("Diem_chuan")

                        ' Selects the candidates who chose this major as choice 1 and have no
                        ' detail row for this quota yet. Tong_diem is Diem_chenh_to_hop + Diem_1 +
                        ' Diem_khu_vuc + Diem_uu_tien, with nulls counted as 0; for example 24.5 +
                        ' 0.75 + 0 + 0 = 25.25. DISTINCT collapses rows repeated by the joins, so
                        ' each candidate is tested once per quota. The descending order puts the
                        ' highest totals first.
                        strSql = "Select * FROM (Select DISTINCT b.ID,b.ID_Register,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                               & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                               & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_1" _
                               & " WHERE Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & SqlText(dtChiTieu(i)("Ma_nganh")) & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(i)("ID_chi_tieu") & ")) a " _
                               & "ORDER BY Tong_diem DESC"
                        'Chuẩn
                        Dim dtTS_1 As DataTable = mclsDM.LoadDanhMuc(strSql)
                        ' The counter starts from the count already stored for the quota, so
                        ' admissions from earlier runs stay in the total. For example, a stored 40
                        ' and three new admits write 41, then 42, then 43.
                        Dim intSo_thi_sinh_trung_tuyen As Integer = dtChiTieu(i)("So_thi_sinh_trung_tuyen")
                        For d As Integer = 0 To dtTS_1.Rows.Count - 1
                            Dim boolCheckDiem As Boolean = False
                            ' Adds an extra gate, only for majors 7720601 and 7720603 and only
                            ' while optCheckNganh is checked. A candidate is excluded when
                            ' ID_hoc_luc is neither 2 nor 1 and Diem_xettotnghiep_THPT is below
                            ' 6.5. For example, ID_hoc_luc 3 with 6.2 is excluded, ID_hoc_luc 3
                            ' with exactly 6.5 passes, and ID_hoc_luc 1 passes at any score.
                            If (dtChiTieu(i)("Ma_nganh").ToString.Trim = "7720601" Or dtChiTieu(i)("Ma_nganh").ToString.Trim = "7720603") And optCheckNganh.Checked = True Then
                                If dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "2" And dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "1" And dtTS_1.Rows(d)("Diem_xettotnghiep_THPT") < 6.5 Then
                                    boolCheckDiem = True
                                End If
                            End If


                            ' The cut-off is inclusive: a total of 25.25 against a Diem_chuan of
                            ' 25.25 admits the candidate. No target count caps the admissions
                            ' here, so every ranked candidate at or above the cut-off gets in. The
                            ' loop still visits the rows below the cut-off and simply does nothing
                            ' with them.
                            If boolCheckDiem = False And dblDiem_chuan <= dtTS_1.Rows(d)("Tong_diem") Then
                                intSo_thi_sinh_trung_tuyen = intSo_thi_sinh_trung_tuyen + 1

                                ' Loads the candidate's per-subject TBCM values for the subjects
                                ' of the choice-1 combination. Those subjects are found by
                                ' splitting the combination's ID_tohopmon list on commas with
                                ' dbo.SplitString.
                                strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_1=c.ID AND a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,','))" _
                               & " WHERE a.ID_HSXT_Hocba=N'" & SqlText(dtTS_1.Rows(d)("ID_Register")) & "' AND Ma_nganh_1= N'" & SqlText(dtChiTieu(i)("Ma_nganh")) & "'"

                                ' Collects the per-subject breakdown that is stored in
                                ' Diem_chi_tiet. If the subject query returns no rows, the field
                                ' stays empty.
                                Dim Diem_trung_binh As String = ""
                                Dim dtDiem_1 As DataTable = mclsDM.LoadDanhMuc(strSql)

                                For dd As Integer = 0 To dtDiem_1.Rows.Count - 1

                                    With dtDiem_1.Rows(dd)
                                        Dim strDiem_trung_binh_mon As String = Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2).ToString

                                        ' Formats each subject score: it is rounded to two places,
                                        ' printed as a bare 10 when it rounds to exactly 10, and
                                        ' printed with two decimals otherwise. For example, 8.456
                                        ' gives 8.46, 7.5 gives 7.50, and 9.999 gives 10 rather
                                        ' than 10.00. FormatNumber follows the current culture's
                                        ' separators.
                                        If Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2) = 10 Then
                                            strDiem_trung_binh_mon = 10
                                        Else
                                            strDiem_trung_binh_mon = FormatNumber(Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2), 2).ToString
                                        End If

                                        ' Joins the subject strings with " | " in the order the
                                        ' query returns them, for example 8.46 | 10 | 7.50.
                                        If Diem_trung_binh.Trim = "" Then
                                            Diem_trung_binh = strDiem_trung_binh_mon
                                        Else
                                            Diem_trung_binh = Diem_trung_binh & " | " & strDiem_trung_binh_mon
                                        End If
                                    End With
                                Next

                                ' Inserts the detail row for choice 1. Each numeric score goes
                                ' through ConvertNumberSQL, and Tong_diem is rounded to two places
                                ' first. ID_to_hop_mon records which combination was used for this
                                ' choice.
                                strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtChiTieu(i)("ID_chi_tieu") & "," & dtTS_1.Rows(d)("ID") & ",1," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtTS_1.Rows(d)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_chenh_to_hop")) & "," & dtTS_1.Rows(d)("To_hop_mon_1") & ",'" & Diem_trung_binh & "')"

                                ' The count update follows each insert, so the stored
                                ' So_thi_sinh_trung_tuyen advances one admission at a time instead
                                ' of once per quota.
                                mclsDM.Execute(strSql)
                                'Cập nhật số thí sinh trúng tuyển
                                strSql = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_thi_sinh_trung_tuyen & " WHERE ID_chi_tieu=" & dtChiTieu(i)("ID_chi_tieu")
                                mclsDM.Execute(strSql)
                            End If

                        Next

                    End If
                Next
            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
#End Region

#Region "Nguyện vọng 2"
            Try
                ' Pass 2 reloads the same filtered quota list. Here each row supplies only
                ' Ma_nganh and ID_chi_tieu; the cut-off and the count are re-read for each
                ' candidate further down.
                strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)

                Dim dtXetTuyen As DataView = mclsDM.LoadDanhMuc(strSql).DefaultView
                For i As Integer = 0 To dtXetTuyen.Count - 1
                    Dim intSo_thi_sinh_trung_tuyen As Integer
                    ' Unlike pass 1, quotas are not screened for a missing cut-off at this point.
                    ' That check happens once per candidate inside the loop.
                    Dim dblDiem_chuan As Double = 0
                    ' Selects the second-choice candidates for this major, scored with Diem_2. It
                    ' drops anyone already in this quota, and anyone with a detail row at
                    ' Nguyen_vong 1 or 2 in any quota of the same year, round, Hoc_ba and plan.
                    ' The second subquery does not filter on Lock, so admissions recorded under
                    ' locked quotas also remove a candidate. This query has no DISTINCT, so a
                    ' candidate appears once for each row the joins produce.
                    strSql = "SELECT * FROM (SELECT b.ID,b.ID_Register,isnull(Diem_2,0) Diem,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_2,isnull(Diem_chenh_to_hop,0)+isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                    & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_2=e.ID " _
                    & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f ON a.To_hop_mon_2=f.ID_ToHopMon AND f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND f.Ma_nganh=a.Ma_nganh_2" _
                    & " WHERE Nguyen_vong_2=1 AND a.Ma_nganh_2=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu") & ")" _
                               & " AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
                               & "INNER JOIN TS_PhuongAnTuyenSinh b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Nguyen_vong<=2 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " And Phuong_an=" & intPhuong_An & ")) a " _
                               & "ORDER BY Tong_diem DESC"

                    Dim dtTS_1 As DataTable = mclsDM.LoadDanhMuc(strSql)
                    ' This is only a starting value. It is overwritten from the quota row before
                    ' it is ever used.
                    intSo_thi_sinh_trung_tuyen = 0
                    For d As Integer = 0 To dtTS_1.Rows.Count - 1
                        Dim boolCheckDiem As Boolean = False
                        ' Applies the same major-and-grade gate as pass 1, here to the choice-2
                        ' candidate.
                        If (dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720601" Or dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720603") And optCheckNganh.Checked = True Then
                            If dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "2" And dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "1" And dtTS_1.Rows(d)("Diem_xettotnghiep_THPT") < 6.5 Then
                                boolCheckDiem = True
                            End If
                        End If

                        If boolCheckDiem = False Then
                            ' Re-reads the quota for this major for every candidate, so the count
                            ' includes the admission the previous iteration just stored. It takes
                            ' the first matching row. When only one quota row per major matches
                            ' these filters, that row is the same as dtXetTuyen(i), whose
                            ' ID_chi_tieu receives the update.
                            strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Ma_nganh=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"
                            Dim dtChi_tieu As DataTable = mclsDM.LoadDanhMuc(strSql)
                            If dtChi_tieu.Rows.Count > 0 Then
                                ' A DBNull or non-positive Diem_chuan skips the candidate. Because
                                ' the value belongs to the quota, every candidate of that quota is
                                ' skipped the same way.
                                If Not IsDBNull(dtChi_tieu.Rows(0)("Diem_chuan")) AndAlso dtChi_tieu.Rows(0)("Diem_chuan") > 0 Then
                                    dblDiem_chuan = dtChi_tieu.Rows(0)("Diem_chuan")
                                    intSo_thi_sinh_trung_tuyen = dtChi_tieu.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' The rows are sorted by Tong_diem in descending order, so
                                    ' once one candidate falls below the cut-off, every later row
                                    ' does too.
                                    If dblDiem_chuan <= dtTS_1.Rows(d)("Tong_diem") Then
                                        intSo_thi_sinh_trung_tuyen = intSo_thi_sinh_trung_tuyen + 1
                                        ' Loads the subject scores for the choice-2 combination,
                                        ' matched through To_hop_mon_2 and Ma_nganh_2.
                                        strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_2=c.ID And a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,','))" _
                   & " WHERE a.ID_HSXT_Hocba=N'" & SqlText(dtTS_1.Rows(d)("ID_Register")) & "' AND Ma_nganh_2= N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"

                                        Dim Diem_trung_binh As String = ""
                                        Dim dtDiem_1 As DataTable = mclsDM.LoadDanhMuc(strSql)

                                        For dd As Integer = 0 To dtDiem_1.Rows.Count - 1

                                            With dtDiem_1.Rows(dd)
                                                ' Uses the same formatting as pass 1: two-place
                                                ' rounding, 10 printed bare, and other values with
                                                ' two decimals.
                                                Dim strDiem_trung_binh_mon As String = Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2).ToString

                                                If Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2) = 10 Then
                                                    strDiem_trung_binh_mon = 10
                                                Else
                                                    strDiem_trung_binh_mon = FormatNumber(Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2), 2).ToString
                                                End If

                                                If Diem_trung_binh.Trim = "" Then
                                                    Diem_trung_binh = strDiem_trung_binh_mon
                                                Else
                                                    Diem_trung_binh = Diem_trung_binh & " | " & strDiem_trung_binh_mon
                                                End If
                                            End With
                                        Next
                                        ' Tags the detail row with Nguyen_vong 2. Passes 3 to 6
                                        ' read this tag through their <= filters to keep the
                                        ' candidate out of later choices.
                                        strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtXetTuyen(i)("ID_chi_tieu") & "," & dtTS_1.Rows(d)("ID") & ",2," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtTS_1.Rows(d)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_chenh_to_hop")) & "," & dtTS_1.Rows(d)("To_hop_mon_2") & ",'" & Diem_trung_binh & "')"
                                        mclsDM.Execute(strSql)
                                        'Cập nhật số thí sinh trúng tuyển
                                        strSql = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_thi_sinh_trung_tuyen & " WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu")
                                        mclsDM.Execute(strSql)
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
#End Region

#Region "Nguyện vọng 3"
            Try
                ' Pass 3 runs only if pass 2 finished without an error. It reloads the quota list
                ' with the same filters.
                strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)

                Dim dtXetTuyen As DataView = mclsDM.LoadDanhMuc(strSql).DefaultView
                For i As Integer = 0 To dtXetTuyen.Count - 1
                    Dim intSo_thi_sinh_trung_tuyen As Integer
                    Dim dblDiem_chuan As Double = 0
                    ' Selects the third-choice candidates, scored with Diem_3. The exclusion now
                    ' covers Nguyen_vong up to 3, so anyone admitted at choices 1 to 3 anywhere
                    ' under these filters is not reconsidered.
                    strSql = "SELECT * FROM (SELECT b.ID,b.ID_Register,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_3,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_3,isnull(Diem_chenh_to_hop,0)+isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                    & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_3=e.ID " _
                    & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f ON a.To_hop_mon_3=f.ID_ToHopMon AND f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND f.Ma_nganh=a.Ma_nganh_3" _
                    & " WHERE Nguyen_vong_3=1 AND a.Ma_nganh_3=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu") & ")" _
                               & " AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
                               & "INNER JOIN TS_PhuongAnTuyenSinh b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " And Nguyen_vong<=3)) a " _
                               & "ORDER BY Tong_diem DESC"

                    Dim dtTS_1 As DataTable = mclsDM.LoadDanhMuc(strSql)
                    ' This is only a starting value here too; it is replaced by the stored count
                    ' before it is used.
                    intSo_thi_sinh_trung_tuyen = 0
                    For d As Integer = 0 To dtTS_1.Rows.Count - 1
                        Dim boolCheckDiem As Boolean = False
                        ' In this pass the quota row is fetched before the major gate, so the
                        ' query runs even for candidates the gate then excludes. The outcome is
                        ' the same as in pass 2.
                        strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Ma_nganh=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"
                        Dim dtChi_tieu As DataTable = mclsDM.LoadDanhMuc(strSql)
                        If (dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720601" Or dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720603") And optCheckNganh.Checked = True Then
                            If dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "2" And dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "1" And dtTS_1.Rows(d)("Diem_xettotnghiep_THPT") < 6.5 Then
                                boolCheckDiem = True
                            End If
                        End If


                        If boolCheckDiem = False Then
                            If dtChi_tieu.Rows.Count > 0 Then
                                ' Example: with Diem_chuan 22 and a stored count of 10, a
                                ' candidate totalling 22.0 is admitted and 11 is written. The next
                                ' candidate's re-read then starts from 11.
                                If Not IsDBNull(dtChi_tieu.Rows(0)("Diem_chuan")) AndAlso dtChi_tieu.Rows(0)("Diem_chuan") > 0 Then
                                    dblDiem_chuan = dtChi_tieu.Rows(0)("Diem_chuan")
                                    intSo_thi_sinh_trung_tuyen = dtChi_tieu.Rows(0)("So_thi_sinh_trung_tuyen")
                                    If dblDiem_chuan <= dtTS_1.Rows(d)("Tong_diem") Then
                                        intSo_thi_sinh_trung_tuyen = intSo_thi_sinh_trung_tuyen + 1
                                        ' Loads the subject scores for the choice-3 combination,
                                        ' matched through To_hop_mon_3 and Ma_nganh_3.
                                        strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_3=c.ID And a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,','))" _
                   & " WHERE a.ID_HSXT_Hocba=N'" & SqlText(dtTS_1.Rows(d)("ID_Register")) & "' AND Ma_nganh_3= N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"

                                        Dim Diem_trung_binh As String = ""
                                        Dim dtDiem_1 As DataTable = mclsDM.LoadDanhMuc(strSql)

                                        For dd As Integer = 0 To dtDiem_1.Rows.Count - 1

                                            With dtDiem_1.Rows(dd)
                                                Dim strDiem_trung_binh_mon As String = Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2).ToString

                                                ' A subject average of 10 is printed without
                                                ' decimals. Any other value keeps two decimals.
                                                If Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2) = 10 Then
                                                    strDiem_trung_binh_mon = 10
                                                Else
                                                    strDiem_trung_binh_mon = FormatNumber(Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2), 2).ToString
                                                End If

                                                If Diem_trung_binh.Trim = "" Then
                                                    Diem_trung_binh = strDiem_trung_binh_mon
                                                Else
                                                    Diem_trung_binh = Diem_trung_binh & " | " & strDiem_trung_binh_mon
                                                End If
                                            End With
                                        Next

                                        ' Tags the detail row with Nguyen_vong 3 and records
                                        ' To_hop_mon_3 as the combination.
                                        strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtXetTuyen(i)("ID_chi_tieu") & "," & dtTS_1.Rows(d)("ID") & ",3," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtTS_1.Rows(d)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_chenh_to_hop")) & "," & dtTS_1.Rows(d)("To_hop_mon_3") & ",'" & Diem_trung_binh & "')"
                                        mclsDM.Execute(strSql)
                                        'Cập nhật số thí sinh trúng tuyển
                                        strSql = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_thi_sinh_trung_tuyen & " WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu")
                                        mclsDM.Execute(strSql)
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
#End Region

#Region "Nguyện vọng 4"
            Try
                ' Pass 4 repeats pass 3 using the fourth-choice columns.
                strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)

                Dim dtXetTuyen As DataView = mclsDM.LoadDanhMuc(strSql).DefaultView
                For i As Integer = 0 To dtXetTuyen.Count - 1
                    Dim intSo_thi_sinh_trung_tuyen As Integer
                    Dim dblDiem_chuan As Double = 0
                    ' Uses Diem_4, To_hop_mon_4 and Ma_nganh_4, and excludes anyone holding a
                    ' detail row at Nguyen_vong 4 or lower under these filters.
                    strSql = "SELECT * FROM (SELECT b.ID,b.ID_Register,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_4,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_4,isnull(Diem_chenh_to_hop,0)+isnull(Diem_4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                    & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_4=e.ID " _
                    & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f ON a.To_hop_mon_4=f.ID_ToHopMon AND f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND f.Ma_nganh=a.Ma_nganh_4" _
                    & " WHERE Nguyen_vong_4=1 AND a.Ma_nganh_4=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu") & ")" _
                               & " AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
                               & "INNER JOIN TS_PhuongAnTuyenSinh b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " And Nguyen_vong<=4)) a " _
                               & "ORDER BY Tong_diem DESC"

                    Dim dtTS_1 As DataTable = mclsDM.LoadDanhMuc(strSql)
                    intSo_thi_sinh_trung_tuyen = 0
                    For d As Integer = 0 To dtTS_1.Rows.Count - 1
                        ' As in pass 3, the quota row is fetched for every candidate before the
                        ' gate runs.
                        strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Ma_nganh=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"
                        Dim dtChi_tieu As DataTable = mclsDM.LoadDanhMuc(strSql)
                        Dim boolCheckDiem As Boolean = False

                        If (dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720601" Or dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720603") And optCheckNganh.Checked = True Then
                            If dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "2" And dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "1" And dtTS_1.Rows(d)("Diem_xettotnghiep_THPT") < 6.5 Then
                                boolCheckDiem = True
                            End If
                        End If

                        If boolCheckDiem = False Then
                            If dtChi_tieu.Rows.Count > 0 Then
                                ' No usable cut-off means no admission from this quota in this
                                ' pass.
                                If Not IsDBNull(dtChi_tieu.Rows(0)("Diem_chuan")) AndAlso dtChi_tieu.Rows(0)("Diem_chuan") > 0 Then
                                    dblDiem_chuan = dtChi_tieu.Rows(0)("Diem_chuan")
                                    intSo_thi_sinh_trung_tuyen = dtChi_tieu.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' Candidates whose total is at or above the cut-off are
                                    ' admitted. Equal totals are both admitted, with no tie-break.
                                    If dblDiem_chuan <= dtTS_1.Rows(d)("Tong_diem") Then
                                        intSo_thi_sinh_trung_tuyen = intSo_thi_sinh_trung_tuyen + 1
                                        ' Loads the subject scores for the choice-4 combination,
                                        ' matched through To_hop_mon_4 and Ma_nganh_4.
                                        strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_4=c.ID And a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,','))" _
                         & " WHERE a.ID_HSXT_Hocba=N'" & SqlText(dtTS_1.Rows(d)("ID_Register")) & "' AND Ma_nganh_4= N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"

                                        Dim Diem_trung_binh As String = ""
                                        Dim dtDiem_1 As DataTable = mclsDM.LoadDanhMuc(strSql)

                                        For dd As Integer = 0 To dtDiem_1.Rows.Count - 1

                                            With dtDiem_1.Rows(dd)
                                                Dim strDiem_trung_binh_mon As String = Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2).ToString

                                                If Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2) = 10 Then
                                                    strDiem_trung_binh_mon = 10
                                                Else
                                                    strDiem_trung_binh_mon = FormatNumber(Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2), 2).ToString
                                                End If

                                                If Diem_trung_binh.Trim = "" Then
                                                    Diem_trung_binh = strDiem_trung_binh_mon
                                                Else
                                                    Diem_trung_binh = Diem_trung_binh & " | " & strDiem_trung_binh_mon
                                                End If
                                            End With
                                        Next
                                        ' Tags the detail row with Nguyen_vong 4.
                                        strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtXetTuyen(i)("ID_chi_tieu") & "," & dtTS_1.Rows(d)("ID") & ",4," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtTS_1.Rows(d)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_chenh_to_hop")) & "," & dtTS_1.Rows(d)("To_hop_mon_4") & ",'" & Diem_trung_binh & "')"
                                        mclsDM.Execute(strSql)
                                        'Cập nhật số thí sinh trúng tuyển
                                        strSql = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_thi_sinh_trung_tuyen & "  WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu")
                                        mclsDM.Execute(strSql)
                                    End If
                                End If
                            End If
                        End If

                    Next
                Next

            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
#End Region

#Region "Nguyện vọng 5"
            Try
                ' Pass 5 uses the same quota filters. Lock=0 stops locked quotas from gaining
                ' admissions, but their detail rows still count in the exclusion subquery below.
                strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE  Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)
                'Lấy danh sách chỉ tiêu
                Dim dtXetTuyen As DataView = mclsDM.LoadDanhMuc(strSql).DefaultView
                'Lấy thí sinh
                For i As Integer = 0 To dtXetTuyen.Count - 1
                    Dim intSo_thi_sinh_trung_tuyen As Integer
                    Dim dblDiem_chuan As Double = 0

                    ' Selects the fifth-choice candidates, scored with Diem_5 plus the same
                    ' additions, and excludes anyone at Nguyen_vong 5 or lower.
                    strSql = "SELECT * FROM (SELECT b.ID,b.ID_Register,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_5,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_5,isnull(Diem_chenh_to_hop,0)+isnull(Diem_5,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                    & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_5=e.ID " _
                    & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f ON a.To_hop_mon_5=f.ID_ToHopMon AND f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND f.Ma_nganh=a.Ma_nganh_5" _
                    & " WHERE Nguyen_vong_5=1 AND a.Ma_nganh_5=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu") & ")" _
                               & " AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
                               & "INNER JOIN TS_PhuongAnTuyenSinh b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " And Nguyen_vong<=5)) a " _
                               & "ORDER BY Tong_diem DESC"

                    Dim dtTS_1 As DataTable = mclsDM.LoadDanhMuc(strSql)
                    intSo_thi_sinh_trung_tuyen = 0
                    For d As Integer = 0 To dtTS_1.Rows.Count - 1
                        ' Re-read for each candidate so the stored count stays current across
                        ' iterations.
                        strSql = "SELECT * FROM TS_PhuongAnTuyenSinh  WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_an=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Ma_nganh=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"
                        Dim dtChi_tieu As DataTable = mclsDM.LoadDanhMuc(strSql)
                        Dim boolCheckDiem As Boolean = False

                        If (dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720601" Or dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720603") And optCheckNganh.Checked = True Then
                            If dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "2" And dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "1" And dtTS_1.Rows(d)("Diem_xettotnghiep_THPT") < 6.5 Then
                                boolCheckDiem = True
                            End If
                        End If

                        If boolCheckDiem = False Then
                            If dtChi_tieu.Rows.Count > 0 Then
                                ' A cut-off of exactly 0 or a missing cut-off admits nobody in
                                ' this pass.
                                If Not IsDBNull(dtChi_tieu.Rows(0)("Diem_chuan")) AndAlso dtChi_tieu.Rows(0)("Diem_chuan") > 0 Then
                                    dblDiem_chuan = dtChi_tieu.Rows(0)("Diem_chuan")
                                    intSo_thi_sinh_trung_tuyen = dtChi_tieu.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' The comparison uses the unrounded Tong_diem. Rounding to two
                                    ' places happens only when the value is written.
                                    If dblDiem_chuan <= dtTS_1.Rows(d)("Tong_diem") Then
                                        intSo_thi_sinh_trung_tuyen = intSo_thi_sinh_trung_tuyen + 1
                                        ' Loads the subject scores for the choice-5 combination,
                                        ' matched through To_hop_mon_5 and Ma_nganh_5.
                                        strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_5=c.ID And a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,','))" _
                       & " WHERE a.ID_HSXT_Hocba=N'" & SqlText(dtTS_1.Rows(d)("ID_Register")) & "' AND Ma_nganh_5= N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"

                                        Dim Diem_trung_binh As String = ""
                                        Dim dtDiem_1 As DataTable = mclsDM.LoadDanhMuc(strSql)

                                        For dd As Integer = 0 To dtDiem_1.Rows.Count - 1

                                            With dtDiem_1.Rows(dd)
                                                Dim strDiem_trung_binh_mon As String = Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2).ToString

                                                If Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2) = 10 Then
                                                    strDiem_trung_binh_mon = 10
                                                Else
                                                    strDiem_trung_binh_mon = FormatNumber(Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2), 2).ToString
                                                End If

                                                If Diem_trung_binh.Trim = "" Then
                                                    Diem_trung_binh = strDiem_trung_binh_mon
                                                Else
                                                    Diem_trung_binh = Diem_trung_binh & " | " & strDiem_trung_binh_mon
                                                End If
                                            End With
                                        Next

                                        ' Tags the detail row with Nguyen_vong 5.
                                        strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtXetTuyen(i)("ID_chi_tieu") & "," & dtTS_1.Rows(d)("ID") & ",5," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtTS_1.Rows(d)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_chenh_to_hop")) & "," & dtTS_1.Rows(d)("To_hop_mon_5") & ",'" & Diem_trung_binh & "')"
                                        mclsDM.Execute(strSql)
                                        'Cập nhật số thí sinh trúng tuyển
                                        strSql = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_thi_sinh_trung_tuyen & " WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu")
                                        mclsDM.Execute(strSql)
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
#End Region

#Region "Nguyện vọng 6"
            Try
                ' This is the last pass. It runs only if passes 1 to 5 all finished without an
                ' error.
                strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE  Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_An=" & intPhuong_An & "  AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)

                Dim dtXetTuyen As DataView = mclsDM.LoadDanhMuc(strSql).DefaultView
                'Lấy thí sinh
                For i As Integer = 0 To dtXetTuyen.Count - 1
                    Dim intSo_thi_sinh_trung_tuyen As Integer
                    Dim dblDiem_chuan As Double = 0
                    ' Selects the sixth-choice candidates, scored with Diem_6. The exclusion now
                    ' covers Nguyen_vong up to 6, so any detail row under these filters, from this
                    ' run or an earlier one, keeps a candidate out.
                    strSql = "SELECT * FROM (SELECT b.ID,b.ID_Register,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_6,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_6,isnull(Diem_chenh_to_hop,0)+isnull(Diem_6,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                    & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c ON b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d ON b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e ON a.To_hop_mon_6=e.ID " _
                    & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f ON a.To_hop_mon_6=f.ID_ToHopMon AND f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND f.Ma_nganh=a.Ma_nganh_6" _
                    & " WHERE Nguyen_vong_6=1 AND a.Ma_nganh_6=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu") & ")" _
                               & " AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
                               & "INNER JOIN TS_PhuongAnTuyenSinh b ON a.ID_chi_tieu=b.ID_chi_tieu WHERE Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_an=" & intPhuong_An & " AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " And Nguyen_vong<=6)) a " _
                               & "ORDER BY Tong_diem DESC"

                    Dim dtTS_1 As DataTable = mclsDM.LoadDanhMuc(strSql)
                    intSo_thi_sinh_trung_tuyen = 0
                    For d As Integer = 0 To dtTS_1.Rows.Count - 1
                        ' Uses the same per-candidate quota lookup as the earlier passes.
                        strSql = "SELECT * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_an=" & intPhuong_An & " AND ID_dot_tuyen=" & strDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & " AND Ma_nganh=N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"
                        Dim dtChi_tieu As DataTable = mclsDM.LoadDanhMuc(strSql)
                        Dim boolCheckDiem As Boolean = False
                        If (dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720601" Or dtXetTuyen(i)("Ma_nganh").ToString.Trim = "7720603") And optCheckNganh.Checked = True Then
                            If dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "2" And dtTS_1.Rows(d)("ID_hoc_luc").ToString.Trim <> "1" And dtTS_1.Rows(d)("Diem_xettotnghiep_THPT") < 6.5 Then
                                boolCheckDiem = True
                            End If
                        End If

                        If boolCheckDiem = False Then
                            If dtChi_tieu.Rows.Count > 0 Then
                                ' Uses the same cut-off check as passes 2 to 5.
                                If Not IsDBNull(dtChi_tieu.Rows(0)("Diem_chuan")) AndAlso dtChi_tieu.Rows(0)("Diem_chuan") > 0 Then
                                    dblDiem_chuan = dtChi_tieu.Rows(0)("Diem_chuan")
                                    intSo_thi_sinh_trung_tuyen = dtChi_tieu.Rows(0)("So_thi_sinh_trung_tuyen")
                                    If dblDiem_chuan <= dtTS_1.Rows(d)("Tong_diem") Then
                                        intSo_thi_sinh_trung_tuyen = intSo_thi_sinh_trung_tuyen + 1

                                        ' Loads the subject scores for the choice-6 combination,
                                        ' matched through To_hop_mon_6 and Ma_nganh_6.
                                        strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_6=c.ID And a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,','))" _
                          & " WHERE a.ID_HSXT_Hocba=N'" & SqlText(dtTS_1.Rows(d)("ID_Register")) & "' AND Ma_nganh_6= N'" & SqlText(dtXetTuyen(i)("Ma_nganh")) & "'"

                                        Dim Diem_trung_binh As String = ""
                                        Dim dtDiem_1 As DataTable = mclsDM.LoadDanhMuc(strSql)

                                        For dd As Integer = 0 To dtDiem_1.Rows.Count - 1

                                            With dtDiem_1.Rows(dd)
                                                Dim strDiem_trung_binh_mon As String = Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2).ToString

                                                If Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2) = 10 Then
                                                    strDiem_trung_binh_mon = 10
                                                Else
                                                    strDiem_trung_binh_mon = FormatNumber(Math.Round(dtDiem_1.Rows(dd)("TBCM"), 2), 2).ToString
                                                End If

                                                If Diem_trung_binh.Trim = "" Then
                                                    Diem_trung_binh = strDiem_trung_binh_mon
                                                Else
                                                    Diem_trung_binh = Diem_trung_binh & " | " & strDiem_trung_binh_mon
                                                End If
                                            End With
                                        Next

                                        ' Tags the detail row with Nguyen_vong 6.
                                        strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtXetTuyen(i)("ID_chi_tieu") & "," & dtTS_1.Rows(d)("ID") & ",6," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtTS_1.Rows(d)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtTS_1.Rows(d)("Diem_chenh_to_hop")) & "," & dtTS_1.Rows(d)("To_hop_mon_6") & ",'" & Diem_trung_binh & "')"
                                        mclsDM.Execute(strSql)
                                        'Cập nhật số thí sinh trúng tuyển
                                        strSql = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_thi_sinh_trung_tuyen & " WHERE ID_chi_tieu=" & dtXetTuyen(i)("ID_chi_tieu")
                                        mclsDM.Execute(strSql)
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
#End Region
            ' This message appears once all six passes finish.
            mdlMsg.Thongbao("Bạn đã xét tuyển theo Điểm chuẩn xong!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Calls the combo's selection-change handler directly with this click's sender and
            ' arguments. Whatever that handler loads for the current selection then runs again
            ' against the updated tables.
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prepares a value for splicing between single quotes in SQL text. It calls ToString, trims
    ''' the result, and doubles each single quote; for example, ab'c with a trailing space becomes
    ''' ab''c. A DBNull becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return value.ToString.Trim.Replace("'", "''")
    End Function
#End Region

End Class
