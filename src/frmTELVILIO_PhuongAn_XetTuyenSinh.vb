Imports C1.Win.C1FlexGrid
Imports TELVILIO_Utility.CDuLieu

Partial Public Class frmESS_PhuongAn_XetTuyenSinh
    Inherits Form

    ''' <summary>
    ''' Runs the whole admission for the selected year, plan, round and admission type. It first
    ''' clears the unlocked results, then makes six passes, one per preference from 1 to 6. Each
    ''' pass walks every unlocked quota row and ranks the not-yet-admitted applicants who named that
    ''' major at that preference by Tong_diem, highest first. It admits them in that order until
    ''' Chi_tieu is reached, writing the row's count and cut-off after each seat. Preference 1 is
    ''' finished for every major before preference 2 starts, and an applicant admitted in one pass
    ''' is excluded from all later passes.
    ''' </summary>
    Private Sub cmdXetTuyen_Click(sender As Object, e As EventArgs) Handles cmdXetTuyen.Click
        ' The outer Try ends in an empty Catch. Anything thrown outside the six per-preference Try
        ' blocks therefore stops the click with no message: the combo conversions, the initial
        ' DELETE and reset, the completion message and the closing refresh. Each per-preference
        ' block catches its own exceptions and calls Exit Sub, so none of their errors reach this
        ' Catch.
        Try
            ' All four combo boxes must have text. Otherwise nothing is cleared or admitted.
            If (cmbPhuong_An.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbDot_tuyen.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "") Then
                ' The test reads only Text, so a combo that shows text without a selected item
                ' still passes. The message appears only when one of the four boxes is blank after
                ' trimming.
                Call Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                ' The method returns before any SQL is built, so stored seats, counts and cut-offs
                ' for every plan and round stay as they were.
                Exit Sub
            End If
            ' SelectedValue is converted implicitly. With no selected item it becomes 0, and that
            ' value goes into every query below.
            Dim id_dot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            ' One string carries every SQL statement in turn. Each statement is built completely
            ' and sent before the next assignment replaces it, so no text from an earlier query
            ' carries into a later one.
            Dim sSQL As String = ""
            Dim nam_tuyen_sinh As Integer = 0
            ' Starts at 0, but the blank-text guard above means the assignment just below always
            ' runs before any query reads it. This 0 therefore never reaches SQL.
            Dim phuong_an As Integer = 0
            ' The text is converted to Integer implicitly, so a non-numeric plan or year throws
            ' InvalidCastException. The outer empty Catch then ends the run with no message,
            ' before anything is deleted.
            If (cmbPhuong_An.Text.Trim() <> "") Then phuong_an = cmbPhuong_An.Text
            ' The year is used only in the LEFT JOIN on TS_DH_NganhTuyenSinh_ToHopMon inside each
            ' ranking query. The exclusion subqueries convert the same combo text again with CInt
            ' instead of reading this variable, so both carry the same number. A change to one
            ' source has to be made to the other as well.
            If (cmbNam_tuyen_sinh.Text.Trim() <> "") Then nam_tuyen_sinh = cmbNam_tuyen_sinh.Text.Trim()
            ' The admission type narrows only the quota rows: the DELETE subquery, the reset, the
            ' six quota lists and the per-applicant re-reads. The applicant queries never filter
            ' on it, so an applicant is tied to a quota row only through the major code.
            Dim LoaiTuyen As Integer = cmbLoai_Tuyen.SelectedValue

            ' Clears only Lock=0 rows for this type, plan and round. Locked rows keep their
            ' admitted applicants, and the NOT IN subqueries below keep those applicants out of
            ' every pass. The delete has to come before the passes: otherwise applicants admitted
            ' by an earlier run would still be excluded and could not be ranked again.
            sSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu In " _
                  + "(Select ID_chi_tieu " _
                  + "FROM TS_PhuongAnTuyenSinh_LoaiTuyen " _
                  + "WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " And Phuong_An=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen & " )"
            ' The DELETE and the reset are two separate calls, and this method opens no
            ' transaction around them. If the reset throws, the empty outer Catch ends the click
            ' silently, with the unlocked seats already removed and the old counts and cut-offs
            ' still stored.
            mclsDM.Execute(sSQL)

            ' Resets the count and cut-off on the same unlocked rows. Pass 1 then counts from 0,
            ' and a major that admits nobody ends with Diem_chuan 0.
            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set So_thi_sinh_trung_tuyen=0,Diem_chuan=0 WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " And Phuong_An=" & phuong_an & " AND  ID_dot_tuyen=" & id_dot_tuyen
            ' Uses the same four conditions as the pass-1 quota query (Lock=0, admission type,
            ' plan and round). Every row zeroed here is therefore a row that pass 1 walks, and no
            ' locked row's count or cut-off changes.
            mclsDM.Execute(sSQL)
            ' Each preference pass has its own Try. An exception shows its message and ends the
            ' run, so the later passes and the completion message are skipped.
            Try
                '-------1-----
                sSQL = "Select * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " And Phuong_An=" & phuong_an & " AND  ID_dot_tuyen=" & id_dot_tuyen
                ' Pass 1 loads every unlocked row, including those with Chi_tieu NULL or 0. The
                ' two checks below skip those rows, while passes 2 to 6 filter Chi_tieu>0 in SQL.
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                ' Quota rows are visited in the order the unordered SELECT returns them. Each
                ' row's applicant query runs after the previous row's inserts. If two unlocked
                ' rows carried the same Ma_nganh, an applicant could only take a seat in whichever
                ' row was visited first, because the second row's query would no longer return
                ' them.
                For I = 0 To dtChiTieu.Count - 1 Step 1
                    ' A NULL Chi_tieu reads as an empty string here, so the row is skipped before
                    ' the Integer conversion below. That conversion would throw on DBNull and end
                    ' pass 1 through its Catch.
                    If dtChiTieu(I)("Chi_tieu").ToString().Trim <> "" Then
                        ' Only the exact text "0" is skipped. A negative quota passes both checks
                        ' and then fails the seat test straight away. With Chi_tieu -1, 0 < -1 is
                        ' false, so the row admits nobody and keeps the 0 count and 0 cut-off from
                        ' the reset. Any other text that converts to 0 admits nobody as well,
                        ' because 0 < 0 is false.
                        If dtChiTieu(I)("Chi_tieu").ToString().Trim <> "0" Then

                            ' Converted implicitly from the row's Object value. In pass 1 the
                            ' quota is read once per row and stays fixed for the whole ranked
                            ' list, whereas passes 2 to 6 read it again for each applicant.
                            Dim Chi_tieu As Integer = dtChiTieu(I)("Chi_tieu")
                            ' Holds the cut-off written to the quota row. It starts as the new
                            ' seat's own rounded total and is then replaced by the MIN over all of
                            ' the row's seats before each UPDATE.
                            Dim Diem_chuan As Double = 0

                            If (dtChiTieu(I)("Ma_nganh").ToString().Trim = "7220201") Then dtChiTieu(I)("Ma_nganh") = "7220201"

                            ' Tong_diem = Diem_chenh_to_hop + Diem_1 + Diem_khu_vuc +
                            ' Diem_uu_tien, with each NULL read as 0. For example, 0 + 24.5 + 0.25
                            ' + 0.5 = 25.25. The NOT IN subquery drops anyone already in
                            ' TS_PhuongAn_TuyenSinh_ChiTiet for this round, plan and year,
                            ' whatever their admission type or lock. An applicant already placed
                            ' is therefore not ranked again. Rows with equal Tong_diem have no
                            ' further sort key, so which of them takes the last seat depends on
                            ' the order SQL Server returns them. Single quotes in the major code
                            ' are doubled before it goes into the N'...' literal.
                            sSQL = "Select * FROM (" _
                                    + "Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem," _
                                    + "isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                                    + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                    + " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                                    + " INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & nam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_1" _
                                    + " WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & id_dot_tuyen & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE " _
                                    + " b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " )" _
                                    + ") a ORDER BY Tong_diem DESC"

                            ' An empty result admits nobody, and the quota row keeps the 0 count
                            ' and 0 cut-off from the reset.
                            Dim dt As DataTable = mclsDM.LoadDanhMuc(sSQL)

                            ' Read once from the row loaded after the reset, so it starts at 0.
                            ' Pass 1 then counts locally, instead of re-reading the row for each
                            ' applicant as passes 2 to 6 do.
                            Dim So_thi_sinh_trung_tuyen As Integer = dtChiTieu(I)("So_thi_sinh_trung_tuyen")
                            ' Set to 0 again before the ranked list is walked. If nobody is
                            ' admitted, this value is never written, because the UPDATE runs only
                            ' inside the seat branch.
                            Diem_chuan = 0
                            ' The ranked list is fixed once it is loaded, and seats written while
                            ' walking it do not refresh it. Each applicant in it is visited
                            ' exactly once for this row, in the descending order of the unrounded
                            ' Tong_diem.
                            For J = 0 To dt.Rows.Count - 1 Step 1
                                Dim bCO_Diem_thi_sinh = False

                                '-------Bat dau ds 3 mon-----------
                                If Not bCO_Diem_thi_sinh Then
                                    ' Once the quota is reached, the remaining lower-ranked
                                    ' applicants are passed over without any write.
                                    If So_thi_sinh_trung_tuyen < Chi_tieu Then
                                        ' The count goes up before the subject lookup and the
                                        ' INSERT, so the UPDATE that follows writes a count that
                                        ' includes this seat. With Chi_tieu 3, the first three
                                        ' ranked applicants take counts 1, 2 and 3. The fourth
                                        ' fails the test because 3 < 3 is false.
                                        So_thi_sinh_trung_tuyen = So_thi_sinh_trung_tuyen + 1

                                        ' Fetches the applicant's subject scores (TBCM, NULL as 0)
                                        ' for the preference-1 combination. SplitString breaks
                                        ' ID_tohopmon on commas, STT numbers the split IDs, and
                                        ' the result is ordered by STT.
                                        sSQL = ("select  a.* from" _
                                                & " (select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon" _
                                                & " from TS_DH_Dangky_nguyenvong a" _
                                                & " join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_Nganhxettuyen c on a.Ma_nganh_1 = c.Ma_nganh" _
                                                & " join TS_DH_Tohopmon e on a.To_hop_mon_1 = e.ID" _
                                                & " join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') )" _
                                                & " and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_MonhocTHPT i on i.ID = f.ID_mon" _
                                                & " where Ma_nganh_1= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT" _
                                                & " from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_1=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_1= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND e.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & "), ',')) g" _
                                                & " on g.ID_ = a.ID_mon order by g.STT")

                                        ' Built afresh for each admitted applicant and written as
                                        ' the quoted Diem_chi_tiet value of the INSERT.
                                        Dim TBCM_1 As String = ""
                                        ' Runs once per seat, so applicants beyond the quota never
                                        ' trigger a subject lookup. The inner join on
                                        ' TS_DH_MonhocTHPT means a subject ID with no row there
                                        ' drops out of the score string without any error.
                                        Dim dtDiem As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        ' Rows arrive ordered by STT, which ROW_NUMBER assigns
                                        ' over ORDER BY (SELECT NULL). The numbering therefore
                                        ' follows the order in which SplitString returns the split
                                        ' IDs, not a sort key chosen by the query.
                                        For K = 0 To dtDiem.Rows.Count - 1 Step 1
                                            ' Adds 0.00001 before rounding because Math.Round to 2
                                            ' places rounds halves to even. On its own, 8.125
                                            ' gives 8.12, while 8.12501 gives 8.13. IIf evaluates
                                            ' both of its arguments, so the addition runs even
                                            ' when the blank test is true. Only the query's
                                            ' isnull(TBCM,0) keeps a DBNull from reaching it.
                                            Dim sTBCM As String = Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2).ToString()
                                            ' A score that rounds to exactly 10 is written as "10"
                                            ' with no decimals, and 9.995 also lands here. Every
                                            ' other score keeps two decimals, so 8.5 becomes
                                            ' "8.50".
                                            If (Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2) = 10) Then
                                                ' Assigning the Integer 10 to a String stores "10".
                                                ' This is why a perfect score carries no ".00",
                                                ' while the comparison still used the rounded
                                                ' Double.
                                                sTBCM = 10
                                            Else
                                                ' FormatNumber follows the current culture, so the
                                                ' decimal separator stored in Diem_chi_tiet depends
                                                ' on the machine's regional settings.
                                                sTBCM = FormatNumber(Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2), 2).ToString()

                                            End If
                                            ' Joins the subject scores in STT order, for example
                                            ' "8.50 | 9.25 | 10". With no subject rows,
                                            ' Diem_chi_tiet is saved as an empty string.
                                            If (TBCM_1.Trim = "") Then
                                                ' The first score starts the string. Every formatted
                                                ' score contains digits, so once a value is stored
                                                ' the Trim test never finds it empty again, and each
                                                ' later score is appended after the separator.
                                                TBCM_1 = sTBCM
                                            Else
                                                TBCM_1 = TBCM_1 + " | " + sTBCM
                                            End If
                                        Next

                                        ' The total is rounded only here and when it is written;
                                        ' the ranking used the unrounded SQL value. Totals of
                                        ' 25.254 and 25.251 therefore rank in that order but are
                                        ' both stored as 25.25. This value stays as the cut-off
                                        ' only if the MIN lookup below returns NULL.
                                        Diem_chuan = Math.Round(dt.Rows(J)("Tong_diem"), 2)
                                        ' The preference-1 score fills both Diem_to_hop and Diem,
                                        ' Nguyen_vong is the literal 1, and ID_to_hop_mon comes
                                        ' from To_hop_mon_1. ID_thi_sinh and ID_chi_tieu are
                                        ' placed without quotes. Ma_ho_so goes into an N'...'
                                        ' literal with its single quotes doubled, and
                                        ' Diem_chi_tiet into a plain '...' literal exactly as
                                        ' built.
                                        sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet " _
                                            & "(Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                            & "VALUES (" & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & dt.Rows(J)("ID_thi_sinh").ToString().Trim() & "," & dtChiTieu(I)("ID_chi_tieu") & ",N'" & dt.Rows(J)("Ma_ho_so").ToString().Trim().Replace("'", "''") & "',1," & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dt.Rows(J)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_chenh_to_hop")) & "," & dt.Rows(J)("To_hop_mon_1") & ",'" & TBCM_1 & "')"
                                        ' Once this row exists, the applicant's ID_thi_sinh is in
                                        ' TS_PhuongAn_TuyenSinh_ChiTiet for this round, plan and
                                        ' year. Every applicant query built after this point, in
                                        ' this pass or a later one, therefore drops them through
                                        ' the NOT IN subquery.
                                        mclsDM.Execute(sSQL)

                                        ' The cut-off is the lowest Tong_diem among all seats of
                                        ' this quota row. Seats at 27.5, 26.75 and 25.25 give
                                        ' 25.25. The alias Diem_Chuan is read back as Diem_chuan,
                                        ' which works because DataRow column lookup falls back to
                                        ' a case-insensitive match.
                                        sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")

                                        ' An aggregate with no GROUP BY returns exactly one row,
                                        ' so the count test below passes whenever the query
                                        ' succeeds.
                                        Dim dtDC As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                                        If (dtDC.Count > 0) Then
                                            ' MIN over no rows returns one NULL row, which reads
                                            ' as an empty string. In that case the applicant's own
                                            ' total set above is kept.
                                            If (dtDC(0)("Diem_chuan").ToString().Trim <> "") Then
                                                ' The MIN is taken here unrounded and rounded only
                                                ' when the UPDATE is built. Passes 2 to 6 round it
                                                ' when they read it instead. Either way the value is
                                                ' rounded to two places before it reaches
                                                ' ConvertNumberSQL.
                                                Diem_chuan = dtDC(0)("Diem_chuan")
                                            End If
                                        End If
                                        ' Writes the local running count together with the cut-off
                                        ' rounded to 2 places.
                                        sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & ",Diem_chuan=" & ConvertNumberSQL(Math.Round(Diem_chuan, 2)) & " WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        ' Writing after every seat keeps the stored count equal to
                                        ' the number of seats inserted so far for this row. Passes
                                        ' 2 to 6 start from this stored count, so it must be
                                        ' current before pass 2 reads it.
                                        mclsDM.Execute(sSQL)


                                    End If
                                End If
                                '-------END ds 3 mon-----------
                            Next
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Shows the exception text and stops. Seats, counts and cut-offs already written
                ' in pass 1 stay in the tables. Passes 2 to 6, the completion message and the
                ' refresh do not run, and the next click starts again from the DELETE.
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            '-------1-----

            '-------2-----
            Try
                ' Passes 2 to 6 take only unlocked rows with Chi_tieu>0. Seats filled in earlier
                ' passes stay in place, and the count read per applicant continues from them.
                sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_An=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen
                ' Loaded after pass 1 has written its counts. This list supplies only each row's
                ' major code and ID_chi_tieu; the quota and the count come from the per-applicant
                ' re-read below.
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView

                ' Each quota row is taken in turn. A row that pass 1 filled still runs its ranking
                ' query and walks its list, because fullness is checked for each applicant, not
                ' once before the query.
                For I = 0 To dtChiTieu.Count - 1 Step 1

                    If (dtChiTieu(I)("Ma_nganh").ToString().Trim = "7720401") Then dtChiTieu(I)("Ma_nganh") = "7720401"

                    ' Declared for the row, but overwritten from the stored count for every
                    ' applicant before the comparison.
                    Dim So_thi_sinh_trung_tuyen As Integer = 0
                    Dim Diem_chuan As Double = 0
                    ' Same ranking formula as pass 1, using Diem_2, To_hop_mon_2 and Ma_nganh_2.
                    ' This query also returns b.ID and b.ID_Register, which only the full-row
                    ' branch reads. ID_Register keys its subject lookup, and ID is passed to
                    ' DeQui_XetTuyen. Equal totals again keep whatever order SQL Server returns.
                    sSQL = "Select * FROM (" _
                        + "Select DISTINCT b.ID,b.ID_Register,t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_2,0) Diem," _
                        + "isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                        + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_2,isnull(Diem_chenh_to_hop,0)+isnull(Diem_2,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                        + " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                        + " INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                        + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_2=e.ID " _
                        + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_2=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & nam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_2" _
                        + " WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & id_dot_tuyen & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_2=1 And a.Ma_nganh_2=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE " _
                        + " b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " )" _
                        + ") a ORDER BY Tong_diem DESC"

                    ' An empty list skips the row with nothing written, so its pass-1 seats, count
                    ' and cut-off stay as they are.
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(sSQL)

                    So_thi_sinh_trung_tuyen = 0
                    Diem_chuan = 0

                    ' The loop keeps running after the quota fills. Every later applicant in this
                    ' list then takes the Else branch.
                    For J = 0 To dt.Rows.Count - 1 Step 1
                        Dim bCO_Diem_thi_sinh = False

                        ' Re-read for every applicant, so the quota and count include seats from
                        ' earlier passes and from the applicant just before. The row is found by
                        ' major code rather than by ID_chi_tieu, and only Rows(0) supplies
                        ' Chi_tieu and the count.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE  Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_an=" & phuong_an & " AND Ma_nganh=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'  AND ID_dot_tuyen=" & id_dot_tuyen
                        ' Runs once per ranked applicant, even after the row is full. A list of 50
                        ' applicants for a row with 5 open seats makes 50 re-reads: 5 lead to
                        ' seats and the other 45 take the full-row branch.
                        Dim dtPhuongAnTetTuyen As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        If Not (bCO_Diem_thi_sinh) Then
                            ' If the re-read returns no row, this applicant is passed over with no
                            ' write and no call, and the loop moves on to the next applicant.
                            If (dtPhuongAnTetTuyen.Rows.Count > 0) Then
                                ' The SQL filter Chi_tieu>0 already keeps NULL out, so this
                                ' late-bound comparison never receives DBNull.
                                If (dtPhuongAnTetTuyen.Rows(0)("Chi_tieu") > 0) Then
                                    ' The quota for the test comes from the re-read row, so a
                                    ' change to Chi_tieu saved during the run takes effect at the
                                    ' next applicant.
                                    Dim Chi_tieu As Integer = dtPhuongAnTetTuyen.Rows(0)("Chi_tieu")
                                    ' Starts from the stored count, so a major already filled in
                                    ' pass 1 arrives here at Chi_tieu and goes to the Else branch.
                                    So_thi_sinh_trung_tuyen = dtPhuongAnTetTuyen.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' With Chi_tieu 5 and 3 seats from pass 1, the first pass-2
                                    ' applicant reads 3 and takes seat 4. The next reads 4 and
                                    ' takes seat 5. The third reads 5 and goes to the full-row
                                    ' branch.
                                    If (So_thi_sinh_trung_tuyen < Chi_tieu) Then
                                        So_thi_sinh_trung_tuyen = So_thi_sinh_trung_tuyen + 1
                                        ' Same subject lookup as pass 1, but joined on
                                        ' To_hop_mon_2 and Ma_nganh_2, so the scores listed belong
                                        ' to the combination chosen for the second preference.
                                        sSQL = ("select  a.* from" _
                                                & " (select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon" _
                                                & " from TS_DH_Dangky_nguyenvong a" _
                                                & " join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_Nganhxettuyen c on a.Ma_nganh_2 = c.Ma_nganh" _
                                                & " join TS_DH_Tohopmon e on a.To_hop_mon_2 = e.ID" _
                                                & " join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') )" _
                                                & " and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_MonhocTHPT i on i.ID = f.ID_mon" _
                                                & " where Ma_nganh_2= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT" _
                                                & " from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_2=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_2= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND e.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & "), ',')) g" _
                                                & " on g.ID_ = a.ID_mon order by g.STT")
                                        ' Named TBCM_1 as in pass 1, but here it collects the
                                        ' preference-2 scores that are written to Diem_chi_tiet.
                                        Dim TBCM_1 As String = ""
                                        Dim dtDiem As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        ' Each score is formatted exactly as in pass 1: 0.00001 is
                                        ' added, the result is rounded to two places, a perfect
                                        ' score becomes "10" and any other keeps two decimals, and
                                        ' the scores are joined with " | ".
                                        For K = 0 To dtDiem.Rows.Count - 1 Step 1
                                            Dim sTBCM As String = Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2).ToString()
                                            If (Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2) = 10) Then
                                                sTBCM = 10
                                            Else
                                                sTBCM = FormatNumber(Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2), 2).ToString()
                                            End If
                                            If (TBCM_1.Trim = "") Then
                                                TBCM_1 = sTBCM
                                            Else
                                                TBCM_1 = TBCM_1 + " | " + sTBCM
                                            End If
                                        Next

                                        ' Fallback cut-off, kept only if the MIN below comes back
                                        ' NULL.
                                        Diem_chuan = Math.Round(dt.Rows(J)("Tong_diem"), 2)
                                        ' Nguyen_vong is 2 and the combination comes from
                                        ' To_hop_mon_2; otherwise the row is built as in pass 1.
                                        sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet " _
                                                & "(Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                                & "VALUES (" & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & dt.Rows(J)("ID_thi_sinh").ToString().Trim() & "," & dtChiTieu(I)("ID_chi_tieu") & ",N'" & dt.Rows(J)("Ma_ho_so").ToString().Trim().Replace("'", "''") & "',2," & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dt.Rows(J)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_chenh_to_hop")) & "," & dt.Rows(J)("To_hop_mon_2") & ",'" & TBCM_1 & "')"
                                        ' After this insert the applicant is excluded from the
                                        ' remaining quota rows of this pass and from passes 3 to
                                        ' 6.
                                        mclsDM.Execute(sSQL)

                                        Dim dtDC As DataView
                                        ' MIN covers every seat of this quota row, including
                                        ' pass-1 seats. A preference-2 seat above the earlier
                                        ' lowest total leaves the cut-off unchanged: pass-1 seats
                                        ' at 26 and 25 plus a pass-2 seat at 25.5 still give 25.
                                        sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        ' The MIN covers every seat of this row, from pass 1 and
                                        ' from pass 2 up to this point.
                                        dtDC = mclsDM.LoadDanhMuc(sSQL).DefaultView
                                        If (dtDC.Count > 0) Then
                                            If (dtDC(0)("Diem_chuan").ToString().Trim <> "") Then
                                                ' Rounded when read. The UPDATE then passes the
                                                ' value to ConvertNumberSQL unchanged.
                                                Diem_chuan = Math.Round(dtDC(0)("Diem_chuan"), 2)
                                            End If
                                        End If
                                        ' The count written is the stored count plus one. Each
                                        ' pass-2 seat therefore raises the stored value by exactly
                                        ' one, and the next applicant's re-read sees the new
                                        ' value.
                                        sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & ",Diem_chuan=" & ConvertNumberSQL(Diem_chuan) & " WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        mclsDM.Execute(sSQL)
                                    Else
                                        ' Reached only when the quota row is already full. The
                                        ' lookup below runs only if the row already has admitted
                                        ' applicants.
                                        sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu") & "  ORDER BY Tong_Diem DESC"
                                        Dim dtDiem_New As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        If (dtDiem_New.Rows.Count > 0) Then
                                            ' Finds the scores by this applicant's ID_Register and
                                            ' the preference-2 combination. TBCM is not wrapped in
                                            ' isnull here, so a NULL score makes Math.Round throw.
                                            ' The Catch of pass 2 then shows it and ends the run.
                                            sSQL = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_2=c.ID And a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & dt.Rows(J)("ID_Register").ToString().Trim().Replace("'", "''") & "' AND Ma_nganh_2= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"

                                            ' Collects this applicant's preference-2 scores for
                                            ' the DeQui_XetTuyen call. Nothing in this branch
                                            ' writes to the database before that call.
                                            Dim dtDiem_TBCM_new As String = ""
                                            ' The lookup matches a.ID_HSXT_Hocba against the
                                            ' ID_Register text in an N'...' literal and filters
                                            ' Ma_nganh_2 by the row's major. It has no round
                                            ' condition, so any registration row with that key and
                                            ' that major contributes scores.
                                            Dim dtDiem_New_TBCM As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                            ' This query has no ORDER BY, so the scores are joined
                                            ' in whatever order the rows come back, not in the STT
                                            ' order used when a seat is given.
                                            For K = 0 To dtDiem_New_TBCM.Rows.Count - 1 Step 1
                                                ' No 0.00001 is added in this branch. A stored 8.125
                                                ' therefore rounds to even and shows as 8.12, where
                                                ' the admission branch shows 8.13.
                                                Dim sTBCM As String = Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2).ToString()
                                                ' The test for 10 and the two-decimal formatting
                                                ' match the seat branch. Only the rounding of halves
                                                ' differs, as described above.
                                                If (Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2) = 10) Then
                                                    sTBCM = 10
                                                Else
                                                    sTBCM = FormatNumber(Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2), 2).ToString()
                                                End If
                                                If (dtDiem_TBCM_new.Trim = "") Then
                                                    dtDiem_TBCM_new = sTBCM
                                                Else
                                                    dtDiem_TBCM_new = dtDiem_TBCM_new + " | " + sTBCM
                                                End If
                                            Next
                                            ' The call receives b.ID from TS_HS_Xettuyenhocba (not
                                            ' ID_thi_sinh), the row's ID_chi_tieu, preference
                                            ' number 2, the score, both priority points, the total
                                            ' rounded to two places, Diem_chenh_to_hop,
                                            ' To_hop_mon_2 and the score string. The next
                                            ' applicant re-reads the quota row, so any change this
                                            ' call makes to that row is seen there.
                                            Call DeQui_XetTuyen(dt.Rows(J)("ID"), dtChiTieu(I)("ID_chi_tieu"), 2, dt.Rows(J)("Diem"), dt.Rows(J)("Diem_uu_tien_khuvuc"), dt.Rows(J)("Diem_uu_tien_doituong"), Math.Round(dt.Rows(J)("Tong_diem"), 2), dt.Rows(J)("Diem_chenh_to_hop"), dt.Rows(J)("To_hop_mon_2"), dtDiem_TBCM_new)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Same handling as pass 1. Seats from pass 1 and any pass-2 seats written so far
                ' remain, and passes 3 to 6 do not run.
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            '-------2-----

            '-------3-----
            Try
                ' Reloaded after pass 2, with the same filters as the pass-2 list. A row filled in
                ' earlier passes is still listed and still queried.
                sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_An=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView

                ' Rows are walked in database order again. A seat given to an applicant for one
                ' row removes them from every later row's ranked list in this pass.
                For I = 0 To dtChiTieu.Count - 1 Step 1

                    ' Overwritten from the re-read before each comparison, as in pass 2.
                    Dim So_thi_sinh_trung_tuyen As Integer = 0
                    Dim Diem_chuan As Double = 0
                    ' Same ranking as pass 2, using Diem_3, To_hop_mon_3 and Ma_nganh_3.
                    ' Applicants placed in passes 1 and 2 are already excluded.
                    sSQL = "Select * FROM (" _
                        + "Select DISTINCT b.ID,b.ID_Register,t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_3,0) Diem," _
                        + "isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                        + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_3,isnull(Diem_chenh_to_hop,0)+isnull(Diem_3,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                        + " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                        + " INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                        + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_3=e.ID " _
                        + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_3=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & nam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_3" _
                        + " WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & id_dot_tuyen & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_3=1 And a.Ma_nganh_3=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE " _
                        + " b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " )" _
                        + ") a ORDER BY Tong_diem DESC"

                    ' Ranked list for the third preference. An empty result leaves the row exactly
                    ' as passes 1 and 2 left it.
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(sSQL)

                    So_thi_sinh_trung_tuyen = 0
                    Diem_chuan = 0

                    ' Visits every ranked applicant, including those who reach the row after it
                    ' fills, who then take the full-row branch.
                    For J = 0 To dt.Rows.Count - 1 Step 1
                        Dim bCO_Diem_thi_sinh = False

                        ' Same row lookup as in pass 2, with the round condition placed before the
                        ' major code. The filters are identical, so the same row comes back.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE  Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_an=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen & "  AND Ma_nganh=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                        Dim dtPhuongAnTetTuyen As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        If Not (bCO_Diem_thi_sinh) Then
                            If (dtPhuongAnTetTuyen.Rows.Count > 0) Then
                                ' As in pass 2, the SQL filter keeps NULL and zero quotas out
                                ' before this comparison.
                                If (dtPhuongAnTetTuyen.Rows(0)("Chi_tieu") > 0) Then
                                    Dim Chi_tieu As Integer = dtPhuongAnTetTuyen.Rows(0)("Chi_tieu")
                                    ' Includes the seats from passes 1 and 2 and from any pass-3
                                    ' applicant already seated in this row.
                                    So_thi_sinh_trung_tuyen = dtPhuongAnTetTuyen.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' With Chi_tieu 4, one seat from pass 1 and two from pass 2,
                                    ' only the top-ranked pass-3 applicant takes a seat. Every
                                    ' applicant after them reads 4 and goes to the full-row
                                    ' branch.
                                    If (So_thi_sinh_trung_tuyen < Chi_tieu) Then
                                        So_thi_sinh_trung_tuyen = So_thi_sinh_trung_tuyen + 1
                                        ' The subject lookup joins on To_hop_mon_3 and Ma_nganh_3,
                                        ' so the score string follows the combination of the third
                                        ' preference.
                                        sSQL = ("select  a.* from" _
                                                & " (select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon" _
                                                & " from TS_DH_Dangky_nguyenvong a" _
                                                & " join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_Nganhxettuyen c on a.Ma_nganh_3 = c.Ma_nganh" _
                                                & " join TS_DH_Tohopmon e on a.To_hop_mon_3 = e.ID" _
                                                & " join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') )" _
                                                & " and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_MonhocTHPT i on i.ID = f.ID_mon" _
                                                & " where Ma_nganh_3= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT" _
                                                & " from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_3=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_3= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND e.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & "), ',')) g" _
                                                & " on g.ID_ = a.ID_mon order by g.STT")
                                        Dim TBCM_2 As String = ""
                                        Dim dtDiem As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        ' Same rounding and formatting rules as in the earlier
                                        ' passes. A TBCM of 8.125 becomes "8.13", and 9.2 becomes
                                        ' "9.20".
                                        For K = 0 To dtDiem.Rows.Count - 1 Step 1
                                            Dim sTBCM As String = Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2).ToString()
                                            If (Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2) = 10) Then
                                                sTBCM = 10
                                            Else
                                                sTBCM = FormatNumber(Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2), 2).ToString()
                                            End If
                                            If (TBCM_2.Trim = "") Then
                                                TBCM_2 = sTBCM
                                            Else
                                                TBCM_2 = TBCM_2 + " | " + sTBCM
                                            End If
                                        Next

                                        ' Fallback cut-off, replaced below whenever the MIN
                                        ' returns a value.
                                        Diem_chuan = Math.Round(dt.Rows(J)("Tong_diem"), 2)
                                        ' Nguyen_vong is 3. Diem_chi_tiet comes from TBCM_2, which
                                        ' in this pass holds the preference-3 scores.
                                        sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet " _
                                                & "(Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                                & "VALUES (" & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & dt.Rows(J)("ID_thi_sinh").ToString().Trim() & "," & dtChiTieu(I)("ID_chi_tieu") & ",N'" & dt.Rows(J)("Ma_ho_so").ToString().Trim().Replace("'", "''") & "',3," & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dt.Rows(J)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_chenh_to_hop")) & "," & dt.Rows(J)("To_hop_mon_3") & ",'" & TBCM_2 & "')"
                                        ' From here on the applicant is excluded from the
                                        ' remaining rows of this pass and from passes 4 to 6.
                                        mclsDM.Execute(sSQL)

                                        ' The cut-off can only stay the same or fall as later
                                        ' preferences fill a row. Seats at 27 from pass 1, 24.5
                                        ' from pass 2 and 23.75 from pass 3 give 23.75.
                                        sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")

                                        Dim dtDC As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                                        If (dtDC.Count > 0) Then
                                            If (dtDC(0)("Diem_chuan").ToString().Trim <> "") Then
                                                ' Rounded on read, as in pass 2.
                                                Diem_chuan = Math.Round(dtDC(0)("Diem_chuan"), 2)
                                            End If
                                        End If
                                        ' Stores the count, raised by one from the re-read value,
                                        ' together with the new cut-off.
                                        sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & ",Diem_chuan=" & ConvertNumberSQL(Diem_chuan) & " WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        mclsDM.Execute(sSQL)
                                    Else
                                        Dim dtDiem_New As DataTable
                                        sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                                        dtDiem_New = mclsDM.LoadDanhMuc(sSQL)
                                        If (dtDiem_New.Rows.Count > 0) Then
                                            ' Same lookup as in pass 2, for To_hop_mon_3 and
                                            ' Ma_nganh_3, again with no isnull on TBCM.
                                            sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_3=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & dt.Rows(J)("ID_Register").ToString().Trim().Replace("'", "''") & "' AND Ma_nganh_3= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                                            Dim dtDiem_TBCM_new As String = ""
                                            ' Scores for the third-preference combination, keyed
                                            ' by the applicant's ID_Register.
                                            Dim dtDiem_New_TBCM As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                            ' Joined in the order the unordered query returns
                                            ' them, as in the pass-2 full-row branch.
                                            For K = 0 To dtDiem_New_TBCM.Rows.Count - 1 Step 1
                                                Dim sTBCM As String = Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2).ToString()
                                                If (Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2) = 10) Then
                                                    sTBCM = 10
                                                Else
                                                    sTBCM = FormatNumber(Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2), 2).ToString()
                                                End If
                                                If (dtDiem_TBCM_new.Trim = "") Then
                                                    dtDiem_TBCM_new = sTBCM
                                                Else
                                                    dtDiem_TBCM_new = dtDiem_TBCM_new + " | " + sTBCM
                                                End If
                                            Next
                                            ' Same arguments as in pass 2, but with preference
                                            ' number 3 and To_hop_mon_3.
                                            Call DeQui_XetTuyen(dt.Rows(J)("ID"), dtChiTieu(I)("ID_chi_tieu"), 3, dt.Rows(J)("Diem"), dt.Rows(J)("Diem_uu_tien_khuvuc"), dt.Rows(J)("Diem_uu_tien_doituong"), Math.Round(dt.Rows(J)("Tong_diem"), 2), dt.Rows(J)("Diem_chenh_to_hop"), dt.Rows(J)("To_hop_mon_3"), dtDiem_TBCM_new)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Seats from passes 1 to 3 that were written before the error remain. Passes 4 to
                ' 6, the completion message and the refresh are skipped.
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            '-------3-----
            '-------4-----
            Try
                ' Reloaded once pass 3 has finished, with the same filters as the earlier pass
                ' lists.
                sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_An=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView

                ' Each unlocked row with a positive quota is visited again, whether or not it is
                ' already full.
                For I = 0 To dtChiTieu.Count - 1 Step 1

                    ' Replaced by the stored count for each applicant before the comparison.
                    Dim So_thi_sinh_trung_tuyen As Integer = 0
                    Dim Diem_chuan As Double = 0
                    ' Same ranking using Diem_4, To_hop_mon_4 and Ma_nganh_4. Applicants placed in
                    ' passes 1 to 3 are already excluded.
                    sSQL = "Select * FROM (" _
                        + "Select DISTINCT b.ID,b.ID_Register,t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_4,0) Diem," _
                        + "isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                        + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_4,isnull(Diem_chenh_to_hop,0)+isnull(Diem_4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                        + " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                        + " INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                        + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_4=e.ID " _
                        + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_4=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & nam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_4" _
                        + " WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & id_dot_tuyen & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_4=1 And a.Ma_nganh_4=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE " _
                        + " b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " )" _
                        + ") a ORDER BY Tong_diem DESC"

                    ' Ranked list for the fourth preference. Applicants seated in passes 1 to 3
                    ' are filtered out by the NOT IN subquery.
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(sSQL)

                    So_thi_sinh_trung_tuyen = 0
                    Diem_chuan = 0

                    ' Walks the whole list in descending total. Ties keep the order SQL Server
                    ' returns.
                    For J = 0 To dt.Rows.Count - 1 Step 1
                        Dim bCO_Diem_thi_sinh = False

                        ' The re-read uses the same filters as in pass 3, so it sees every seat
                        ' written so far, including one given to the previous applicant in this
                        ' list.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE  Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_an=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen & "  AND Ma_nganh=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                        Dim dtPhuongAnTetTuyen As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        If Not (bCO_Diem_thi_sinh) Then
                            ' With no matching row the applicant is passed over, and nothing is
                            ' inserted or called.
                            If (dtPhuongAnTetTuyen.Rows.Count > 0) Then
                                If (dtPhuongAnTetTuyen.Rows(0)("Chi_tieu") > 0) Then
                                    Dim Chi_tieu As Integer = dtPhuongAnTetTuyen.Rows(0)("Chi_tieu")
                                    ' Starts from the stored count, which covers all seats from
                                    ' passes 1 to 3 and from earlier pass-4 applicants.
                                    So_thi_sinh_trung_tuyen = dtPhuongAnTetTuyen.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' With Chi_tieu 2 and both seats taken in pass 1, every pass-4
                                    ' applicant for this row goes to the full-row branch.
                                    If (So_thi_sinh_trung_tuyen < Chi_tieu) Then
                                        So_thi_sinh_trung_tuyen = So_thi_sinh_trung_tuyen + 1
                                        ' The subject lookup joins on To_hop_mon_4 and Ma_nganh_4,
                                        ' for the same round as the ranking.
                                        sSQL = ("select  a.* from" _
                                                & " (select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon" _
                                                & " from TS_DH_Dangky_nguyenvong a" _
                                                & " join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_Nganhxettuyen c on a.Ma_nganh_4 = c.Ma_nganh" _
                                                & " join TS_DH_Tohopmon e on a.To_hop_mon_4 = e.ID" _
                                                & " join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') )" _
                                                & " and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_MonhocTHPT i on i.ID = f.ID_mon" _
                                                & " where Ma_nganh_4= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT" _
                                                & " from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_4=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_4= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND e.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & "), ',')) g" _
                                                & " on g.ID_ = a.ID_mon order by g.STT")

                                        Dim TBCM_4 As String = ""
                                        Dim dtDiem As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        ' Formats each score as in the earlier passes, so one
                                        ' applicant's string reads like "7.75 | 8.00 | 10".
                                        For K = 0 To dtDiem.Rows.Count - 1 Step 1
                                            Dim sTBCM As String = Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2).ToString()
                                            If (Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2) = 10) Then
                                                sTBCM = 10
                                            Else
                                                sTBCM = FormatNumber(Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2), 2).ToString()
                                            End If
                                            If (TBCM_4.Trim = "") Then
                                                TBCM_4 = sTBCM
                                            Else
                                                TBCM_4 = TBCM_4 + " | " + sTBCM
                                            End If
                                        Next

                                        ' Fallback cut-off, used only if the MIN below comes back
                                        ' NULL.
                                        Diem_chuan = Math.Round(dt.Rows(J)("Tong_diem"), 2)
                                        ' Nguyen_vong is 4, with the scores from TBCM_4.
                                        sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet " _
                                            & "(Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                            & "VALUES (" & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & dt.Rows(J)("ID_thi_sinh").ToString().Trim() & "," & dtChiTieu(I)("ID_chi_tieu") & ",N'" & dt.Rows(J)("Ma_ho_so").ToString().Trim().Replace("'", "''") & "',4," & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dt.Rows(J)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_chenh_to_hop")) & "," & dt.Rows(J)("To_hop_mon_4") & ",'" & TBCM_4 & "')"
                                        ' The inserted seat takes the applicant out of the
                                        ' remaining rows of this pass and out of passes 5 and 6.
                                        mclsDM.Execute(sSQL)


                                        ' The MIN covers the row's seats from passes 1 to 4.
                                        sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        Dim dtDC As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                                        If (dtDC.Count > 0) Then
                                            If (dtDC(0)("Diem_chuan").ToString().Trim <> "") Then
                                                ' Rounded on read before the UPDATE.
                                                Diem_chuan = Math.Round(dtDC(0)("Diem_chuan"), 2)
                                            End If
                                        End If
                                        ' The stored count rises by exactly one per seat, which
                                        ' keeps it in step with the rows inserted for this
                                        ' ID_chi_tieu.
                                        sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & ",Diem_chuan=" & ConvertNumberSQL(Diem_chuan) & " WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        mclsDM.Execute(sSQL)
                                    Else
                                        Dim dtDiem_New As DataTable
                                        sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                                        dtDiem_New = mclsDM.LoadDanhMuc(sSQL)
                                        If (dtDiem_New.Rows.Count > 0) Then
                                            ' Scores for the fourth-preference combination,
                                            ' matched by ID_Register and Ma_nganh_4, with no round
                                            ' condition.
                                            sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_4=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & dt.Rows(J)("ID_Register").ToString().Trim().Replace("'", "''") & "' AND Ma_nganh_4= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                                            Dim dtDiem_TBCM_new As String = ""
                                            Dim dtDiem_New_TBCM As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                            ' The scores are rounded without the 0.00001 offset
                                            ' and joined in the order the query returns them.
                                            For K = 0 To dtDiem_New_TBCM.Rows.Count - 1 Step 1
                                                Dim sTBCM As String = Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2).ToString()
                                                If (Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2) = 10) Then
                                                    sTBCM = 10
                                                Else
                                                    sTBCM = FormatNumber(Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2), 2).ToString()
                                                End If
                                                If (dtDiem_TBCM_new.Trim = "") Then
                                                    dtDiem_TBCM_new = sTBCM
                                                Else
                                                    dtDiem_TBCM_new = dtDiem_TBCM_new + " | " + sTBCM
                                                End If
                                            Next
                                            ' Same arguments as in the earlier passes, with
                                            ' preference number 4 and To_hop_mon_4.
                                            Call DeQui_XetTuyen(dt.Rows(J)("ID"), dtChiTieu(I)("ID_chi_tieu"), 4, dt.Rows(J)("Diem"), dt.Rows(J)("Diem_uu_tien_khuvuc"), dt.Rows(J)("Diem_uu_tien_doituong"), Math.Round(dt.Rows(J)("Tong_diem"), 2), dt.Rows(J)("Diem_chenh_to_hop"), dt.Rows(J)("To_hop_mon_4"), dtDiem_TBCM_new)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Seats from passes 1 to 4 that were written before the error remain. Passes 5 and
                ' 6 do not run.
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            '-------4-----
            '-------5-----
            Try
                ' Reloaded after pass 4 with the same filters as before.
                sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_An=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView

                ' Rows are visited in database order. Seats written for one row remove those
                ' applicants from the lists of rows visited later.
                For I = 0 To dtChiTieu.Count - 1 Step 1

                    ' Set from the re-read for each applicant before it is used.
                    Dim So_thi_sinh_trung_tuyen As Integer = 0
                    Dim Diem_chuan As Double = 0
                    ' Same ranking using Diem_5, To_hop_mon_5 and Ma_nganh_5. Applicants placed in
                    ' passes 1 to 4 are already excluded.
                    sSQL = "Select * FROM (" _
                        + "Select DISTINCT b.ID,b.ID_Register,t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_5,0) Diem," _
                        + "isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                        + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_5,isnull(Diem_chenh_to_hop,0)+isnull(Diem_5,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                        + " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                        + " INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                        + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_5=e.ID " _
                        + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_5=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & nam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_5" _
                        + " WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & id_dot_tuyen & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_5=1 And a.Ma_nganh_5=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE " _
                        + " b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " )" _
                        + ") a ORDER BY Tong_diem DESC"
                    ' Ranked list for the fifth preference. Applicants seated in passes 1 to 4 do
                    ' not appear in it.
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(sSQL)

                    So_thi_sinh_trung_tuyen = 0
                    Diem_chuan = 0

                    ' Every ranked applicant is visited. Once the row is full, each of them takes
                    ' the full-row branch.
                    For J = 0 To dt.Rows.Count - 1 Step 1
                        Dim bCO_Diem_thi_sinh = False

                        ' Same filters as the earlier re-reads, so the count includes seats from
                        ' every previous pass and from earlier applicants in this list.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen  WHERE Chi_tieu>0 and  Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_an=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen & "  AND Ma_nganh=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                        Dim dtPhuongAnTetTuyen As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        If Not (bCO_Diem_thi_sinh) Then
                            If (dtPhuongAnTetTuyen.Rows.Count > 0) Then
                                If (dtPhuongAnTetTuyen.Rows(0)("Chi_tieu") > 0) Then
                                    Dim Chi_tieu As Integer = dtPhuongAnTetTuyen.Rows(0)("Chi_tieu")
                                    ' The stored count, which every earlier seat raised by one.
                                    So_thi_sinh_trung_tuyen = dtPhuongAnTetTuyen.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' With Chi_tieu 10 and 9 seats already given, only the first
                                    ' pass-5 applicant reaching this row takes the last seat.
                                    If (So_thi_sinh_trung_tuyen < Chi_tieu) Then
                                        So_thi_sinh_trung_tuyen = So_thi_sinh_trung_tuyen + 1
                                        ' The subject lookup joins on To_hop_mon_5 and Ma_nganh_5,
                                        ' for the selected round.
                                        sSQL = ("select  a.* from" _
                                                & " (select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon" _
                                                & " from TS_DH_Dangky_nguyenvong a" _
                                                & " join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_Nganhxettuyen c on a.Ma_nganh_5 = c.Ma_nganh" _
                                                & " join TS_DH_Tohopmon e on a.To_hop_mon_5 = e.ID" _
                                                & " join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') )" _
                                                & " and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_MonhocTHPT i on i.ID = f.ID_mon" _
                                                & " where Ma_nganh_5= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT" _
                                                & " from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_5=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_5= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND e.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & "), ',')) g" _
                                                & " on g.ID_ = a.ID_mon order by g.STT")
                                        ' Collects the fifth-preference scores for Diem_chi_tiet.
                                        Dim TBCM_5 As String = ""
                                        Dim dtDiem As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        For K = 0 To dtDiem.Rows.Count - 1 Step 1
                                            Dim sTBCM As String = Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2).ToString()
                                            If (Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2) = 10) Then
                                                sTBCM = 10
                                            Else
                                                sTBCM = FormatNumber(Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2), 2).ToString()
                                            End If
                                            If (TBCM_5.Trim = "") Then
                                                TBCM_5 = sTBCM
                                            Else
                                                TBCM_5 = TBCM_5 + " | " + sTBCM
                                            End If
                                        Next
                                        ' Fallback cut-off, kept only when the MIN below is NULL.
                                        Diem_chuan = Math.Round(dt.Rows(J)("Tong_diem"), 2)
                                        ' Nguyen_vong is 5, with the scores from TBCM_5.
                                        sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet " _
                                                & "(Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                                & "VALUES (" & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & dt.Rows(J)("ID_thi_sinh").ToString().Trim() & "," & dtChiTieu(I)("ID_chi_tieu") & ",N'" & dt.Rows(J)("Ma_ho_so").ToString().Trim().Replace("'", "''") & "',5," & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dt.Rows(J)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_chenh_to_hop")) & "," & dt.Rows(J)("To_hop_mon_5") & ",'" & TBCM_5 & "')"
                                        ' Takes the applicant out of the remaining rows of this
                                        ' pass and out of pass 6.
                                        mclsDM.Execute(sSQL)

                                        ' The MIN over the row's seats from passes 1 to 5.
                                        sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        Dim dtDC As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                                        If (dtDC.Count > 0) Then
                                            If (dtDC(0)("Diem_chuan").ToString().Trim <> "") Then
                                                ' Rounded on read.
                                                Diem_chuan = Math.Round(dtDC(0)("Diem_chuan"), 2)
                                            End If
                                        End If
                                        ' Writes the count raised by one and the MIN-based cut-off
                                        ' for this ID_chi_tieu.
                                        sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & ",Diem_chuan=" & ConvertNumberSQL(Diem_chuan) & " WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        mclsDM.Execute(sSQL)
                                    Else
                                        Dim dtDiem_New As DataTable
                                        sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                                        dtDiem_New = mclsDM.LoadDanhMuc(sSQL)
                                        If (dtDiem_New.Rows.Count > 0) Then
                                            ' Scores for the fifth-preference combination, matched
                                            ' by ID_Register and Ma_nganh_5, with no round
                                            ' condition.
                                            sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_5=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & dt.Rows(J)("ID_Register").ToString().Trim().Replace("'", "''") & "' AND Ma_nganh_5= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"

                                            Dim dtDiem_TBCM_new As String = ""
                                            Dim dtDiem_New_TBCM As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                            ' The scores are rounded without the offset and joined
                                            ' in the order the query returns them.
                                            For K = 0 To dtDiem_New_TBCM.Rows.Count - 1 Step 1
                                                Dim sTBCM As String = Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2).ToString()
                                                If (Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2) = 10) Then
                                                    sTBCM = 10
                                                Else
                                                    sTBCM = FormatNumber(Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2), 2).ToString()
                                                End If
                                                If (dtDiem_TBCM_new.Trim = "") Then
                                                    dtDiem_TBCM_new = sTBCM
                                                Else
                                                    dtDiem_TBCM_new = dtDiem_TBCM_new + " | " + sTBCM
                                                End If
                                            Next
                                            ' Same arguments as in the earlier passes, with
                                            ' preference number 5 and To_hop_mon_5.
                                            Call DeQui_XetTuyen(dt.Rows(J)("ID"), dtChiTieu(I)("ID_chi_tieu"), 5, dt.Rows(J)("Diem"), dt.Rows(J)("Diem_uu_tien_khuvuc"), dt.Rows(J)("Diem_uu_tien_doituong"), Math.Round(dt.Rows(J)("Tong_diem"), 2), dt.Rows(J)("Diem_chenh_to_hop"), dt.Rows(J)("To_hop_mon_5"), dtDiem_TBCM_new)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Seats from passes 1 to 5 that were written before the error remain. Pass 6, the
                ' completion message and the refresh are skipped.
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            '-------5-----
            '-------6-----
            Try
                ' Reloaded for the last pass with the same filters as before.
                sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_An=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen
                Dim dtChiTieu As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView

                ' Each unlocked row with a positive quota is visited once more.
                For I = 0 To dtChiTieu.Count - 1 Step 1

                    Dim So_thi_sinh_trung_tuyen As Integer = 0
                    Dim Diem_chuan As Double = 0
                    ' Same ranking using Diem_6, To_hop_mon_6 and Ma_nganh_6. Applicants placed in
                    ' passes 1 to 5 are already excluded.
                    sSQL = "Select * FROM (" _
                        + "Select DISTINCT b.ID,b.ID_Register,t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_6,0) Diem," _
                        + "isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                        + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_6,isnull(Diem_chenh_to_hop,0)+isnull(Diem_6,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                        + " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                        + " INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                        + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_6=e.ID " _
                        + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_6=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & nam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_6" _
                        + " WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & id_dot_tuyen & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_6=1 And a.Ma_nganh_6=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen WHERE " _
                        + " b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " )" _
                        + ") a ORDER BY Tong_diem DESC"
                    ' Ranked list for the sixth preference. Applicants seated in passes 1 to 5 are
                    ' filtered out.
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(sSQL)

                    So_thi_sinh_trung_tuyen = 0
                    Diem_chuan = 0

                    ' Walks the ranked list. Applicants who reach the row after it is full go to
                    ' the full-row branch.
                    For J = 0 To dt.Rows.Count - 1 Step 1
                        Dim bCO_Diem_thi_sinh = False

                        ' The re-read for the last pass uses the same filters, so it counts every
                        ' seat from passes 1 to 5 and earlier pass-6 seats.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE  Chi_tieu>0 and Lock=0 AND ID_hinh_thuc_tuyen_sinh=" & LoaiTuyen & " AND Phuong_an=" & phuong_an & "  AND ID_dot_tuyen=" & id_dot_tuyen & "  AND Ma_nganh=N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                        Dim dtPhuongAnTetTuyen As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        If Not (bCO_Diem_thi_sinh) Then
                            If (dtPhuongAnTetTuyen.Rows.Count > 0) Then
                                If (dtPhuongAnTetTuyen.Rows(0)("Chi_tieu") > 0) Then
                                    Dim Chi_tieu As Integer = dtPhuongAnTetTuyen.Rows(0)("Chi_tieu")
                                    ' Starts from the stored count of the re-read row.
                                    So_thi_sinh_trung_tuyen = dtPhuongAnTetTuyen.Rows(0)("So_thi_sinh_trung_tuyen")
                                    ' With Chi_tieu 6 and 4 seats from earlier passes, the top two
                                    ' pass-6 applicants take seats 5 and 6, and the rest go to the
                                    ' full-row branch.
                                    If (So_thi_sinh_trung_tuyen < Chi_tieu) Then
                                        So_thi_sinh_trung_tuyen = So_thi_sinh_trung_tuyen + 1
                                        ' The subject lookup joins on To_hop_mon_6 and Ma_nganh_6,
                                        ' for the selected round.
                                        sSQL = ("select  a.* from" _
                                                & " (select DISTINCT f.ID_mon,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon" _
                                                & " from TS_DH_Dangky_nguyenvong a" _
                                                & " join TS_HoSoThiSinh b on a.ID_thi_sinh = b.ID_thi_sinh and a.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_Nganhxettuyen c on a.Ma_nganh_6 = c.Ma_nganh" _
                                                & " join TS_DH_Tohopmon e on a.To_hop_mon_6 = e.ID" _
                                                & " join TS_DH_Diemthanhphan_monhoc f on f.ID_mon in (select ID_ from dbo.SplitString(e.ID_tohopmon, ',') )" _
                                                & " and f.ID_thi_sinh = b.ID_thi_sinh and f.ID_HSXT_Hocba = b.Ma_ho_so" _
                                                & " join TS_DH_MonhocTHPT i on i.ID = f.ID_mon" _
                                                & " where Ma_nganh_6= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " and b.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & " ) as a " _
                                                & "join (select * , ROW_NUMBER() OVER (ORDER BY (SELECT NULL)) as STT" _
                                                & " from dbo.SplitString((select f.ID_tohopmon from TS_DH_Dangky_nguyenvong e " _
                                                & "INNER JOIN TS_DH_Tohopmon f ON e.To_hop_mon_6=f.ID " _
                                                & "join TS_HoSoThiSinh b on e.ID_thi_sinh = b.ID_thi_sinh and e.ID_HSXT_Hocba = b.Ma_ho_so " _
                                                & "where TS_DotTuyenSinh_ID = " & cmbDot_tuyen.SelectedValue & " AND Ma_nganh_6= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND e.ID_thi_sinh = " & dt.Rows(J)("ID_thi_sinh") & "), ',')) g" _
                                                & " on g.ID_ = a.ID_mon order by g.STT")

                                        ' Collects the sixth-preference scores for Diem_chi_tiet.
                                        Dim TBCM_6 As String = ""
                                        Dim dtDiem As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                        For K = 0 To dtDiem.Rows.Count - 1 Step 1
                                            Dim sTBCM As String = Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2).ToString()
                                            If (Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2) = 10) Then
                                                sTBCM = 10
                                            Else
                                                sTBCM = FormatNumber(Math.Round((IIf(dtDiem.Rows(K)("TBCM").ToString().Trim = "", 0, dtDiem.Rows(K)("TBCM") + 0.00001)), 2), 2).ToString()
                                            End If
                                            If (TBCM_6.Trim = "") Then
                                                TBCM_6 = sTBCM
                                            Else
                                                TBCM_6 = TBCM_6 + " | " + sTBCM
                                            End If
                                        Next

                                        ' Fallback cut-off, replaced whenever the MIN below
                                        ' returns a value.
                                        Diem_chuan = Math.Round(dt.Rows(J)("Tong_diem"), 2)
                                        ' Nguyen_vong is 6, with the scores from TBCM_6.
                                        sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet " _
                                            & "(Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) " _
                                            & "VALUES (" & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & dt.Rows(J)("ID_thi_sinh").ToString().Trim() & "," & dtChiTieu(I)("ID_chi_tieu") & ",N'" & dt.Rows(J)("Ma_ho_so").ToString().Trim().Replace("'", "''") & "',6," & ConvertNumberSQL(dt.Rows(J)("Diem")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dt.Rows(J)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dt.Rows(J)("Diem_chenh_to_hop")) & "," & dt.Rows(J)("To_hop_mon_6") & ",'" & TBCM_6 & "')"
                                        ' Inserts the sixth-preference seat with Nguyen_vong 6 and
                                        ' ID_to_hop_mon from To_hop_mon_6.
                                        mclsDM.Execute(sSQL)


                                        ' The MIN covers the row's seats from all six passes, so
                                        ' the final cut-off is the lowest total among everyone
                                        ' seated in the row.
                                        sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        Dim dtDC As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                                        If (dtDC.Count > 0) Then
                                            If (dtDC(0)("Diem_chuan").ToString().Trim <> "") Then
                                                ' Rounded on read.
                                                Diem_chuan = Math.Round(dtDC(0)("Diem_chuan"), 2)
                                            End If
                                        End If
                                        ' The final write of the count and cut-off for this seat.
                                        ' After pass 6 the stored count equals the number of seats
                                        ' inserted for this row by the passes.
                                        sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & ",Diem_chuan=" & ConvertNumberSQL(Diem_chuan) & " WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu")
                                        mclsDM.Execute(sSQL)
                                    Else
                                        Dim dtDiem_New As DataTable
                                        ' Loads the row's seats from the highest total down, as in
                                        ' the earlier full-row branches.
                                        sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtChiTieu(I)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                                        dtDiem_New = mclsDM.LoadDanhMuc(sSQL)
                                        If (dtDiem_New.Rows.Count > 0) Then
                                            ' Scores for the sixth-preference combination, matched
                                            ' by ID_Register and Ma_nganh_6, with no round
                                            ' condition.
                                            sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_6=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & dt.Rows(J)("ID_Register").ToString().Trim().Replace("'", "''") & "' AND Ma_nganh_6= N'" & dtChiTieu(I)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'"
                                            Dim dtDiem_TBCM_new As String = ""
                                            Dim dtDiem_New_TBCM As DataTable = mclsDM.LoadDanhMuc(sSQL)
                                            ' The scores are rounded without the offset and joined
                                            ' in the order the query returns them.
                                            For K = 0 To dtDiem_New_TBCM.Rows.Count - 1 Step 1
                                                Dim sTBCM As String = Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2).ToString()
                                                If (Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2) = 10) Then
                                                    sTBCM = 10
                                                Else
                                                    sTBCM = FormatNumber(Math.Round(dtDiem_New_TBCM.Rows(K)("TBCM"), 2), 2).ToString()
                                                End If
                                                If (dtDiem_TBCM_new.Trim = "") Then
                                                    dtDiem_TBCM_new = sTBCM
                                                Else
                                                    dtDiem_TBCM_new = dtDiem_TBCM_new + " | " + sTBCM
                                                End If
                                            Next
                                            ' Same arguments as in the earlier passes, with
                                            ' preference number 6 and To_hop_mon_6.
                                            Call DeQui_XetTuyen(dt.Rows(J)("ID"), dtChiTieu(I)("ID_chi_tieu"), 6, dt.Rows(J)("Diem"), dt.Rows(J)("Diem_uu_tien_khuvuc"), dt.Rows(J)("Diem_uu_tien_doituong"), Math.Round(dt.Rows(J)("Tong_diem"), 2), dt.Rows(J)("Diem_chenh_to_hop"), dt.Rows(J)("To_hop_mon_6"), dtDiem_TBCM_new)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Catch ex As Exception
                ' Seats from all six passes that were written before the error remain. Only the
                ' completion message and the refresh are skipped.
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            '-------6-----
            Call Thongbao("Bạn đã xét tuyển xong!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Reached after the completion message, once every pass has finished.
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
        Catch ex As Exception
        End Try
    End Sub
End Class
