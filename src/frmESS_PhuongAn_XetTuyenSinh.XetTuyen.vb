' Re-ranks the admitted lists kept in TS_PhuongAn_TuyenSinh_ChiTiet when a candidate outscores the
' lowest row of a full list. DeQui_XetTuyen swaps the new candidate in for that lowest row and
' recomputes the list's Diem_chuan. It then tries to place the displaced candidate on their own
' numbered choices, in order, taking a free seat or else recursing to displace the lowest row of
' that choice's list. The flag bRT stops the choice search once the displaced candidate has been
' placed. ChuoiSQL doubles single quotes for the text values spliced into the SQL strings.
Imports DevExpress.XtraEditors
Imports ESS.BussinessLogicLayer
Imports ESS.Report.ESSReports


Partial Public Class frmESS_PhuongAn_XetTuyenSinh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places candidate ID_thi_sinh into the list for ID_chi_tieu by evicting that list's
    ''' lowest-scoring row, then resettles the evicted candidate. The caller supplies the already
    ''' computed scores, mNguyen_vong (the choice number the candidate is entering on) and the
    ''' subject score text. All reads and writes go straight to the database through mclsDM, so each
    ''' step sees the effect of the one before. A recursive call begins the same swap-and-resettle
    ''' on another list, so one call can move a chain of candidates.
    ''' </summary>
    Private Sub DeQui_XetTuyen(ByVal ID_thi_sinh As Integer, ByVal ID_chi_tieu As Integer, ByVal mNguyen_vong As Integer, ByVal mDiem As Double, ByVal mDiem_uu_tien_khuvuc As Double, ByVal mDiem_uu_tien_doituong As Double, ByVal mTong_diem As Double, ByVal mDiem_chenh_to_hop As Double, ByVal mTo_hop_mon As Integer, ByVal mDiem_cac_mons As String)
        Dim sSQL As String
        ' The round and, below, the admission type and the cmbPhuong_An text are read from the
        ' form on every call, recursive ones included. Together with a Ma_nganh value they select
        ' the row of TS_PhuongAnTuyenSinh_LoaiTuyen that holds each choice's Chi_tieu and
        ' counters.
        Dim mID_dot_tuyen As Integer = cmbDot_tuyen.SelectedValue
        ' Sorting by Tong_diem descending puts the lowest total in the last row, which is the row
        ' the comparison and the delete both use.
        sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & ID_chi_tieu & " ORDER BY Tong_Diem DESC"
        Dim dt_Diem As DataTable = mclsDM.LoadDanhMuc(sSQL)
        Dim mLoai_tuyen As Integer = cmbLoai_Tuyen.SelectedValue
        Dim bRT As Boolean
        ' If the list has no rows, nothing is inserted, deleted or updated; this method only swaps
        ' into a list that already holds candidates.
        If dt_Diem.Rows.Count > 0 Then
            ' The comparison is strict. With a lowest total of 24.5, a candidate with 24.75
            ' displaces that row, but one with exactly 24.5 leaves the list unchanged and the call
            ' does nothing.
            If mTong_diem > dt_Diem.Rows(dt_Diem.Rows.Count - 1)("Tong_diem") Then
                ' Only one row is removed. If several rows share the lowest total, the one the
                ' query happened to return last is evicted and the others stay.
                sSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & ID_chi_tieu & " AND ID_thi_sinh=" & dt_Diem.Rows(dt_Diem.Rows.Count - 1)("ID_thi_sinh")
                mclsDM.Execute(sSQL)
                ' The delete comes first and this insert follows, so the row count of the list
                ' stays the same. That is why this path updates only Diem_chuan and never
                ' increments So_thi_sinh_trung_tuyen, unlike the free-seat inserts further down.
                ' Diem_cac_mons passes through ChuoiSQL because it is spliced in as a quoted
                ' literal.
                sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & ID_chi_tieu & "," & ID_thi_sinh & "," & mNguyen_vong & "," & ConvertNumberSQL(mDiem) & "," & ConvertNumberSQL(mDiem_uu_tien_khuvuc) & "," & ConvertNumberSQL(mDiem_uu_tien_doituong) & "," & ConvertNumberSQL(mTong_diem) & "," & ConvertNumberSQL(mDiem_chenh_to_hop) & "," & mTo_hop_mon & ",'" & ChuoiSQL(mDiem_cac_mons) & "')"
                mclsDM.Execute(sSQL)
                'Cập nhật Điểm chuẩn theo thứ tự điểm...
                Dim Diem_chuan As Double = mTong_diem
                ' Diem_chuan is recomputed as the smallest Tong_diem left in the list after the
                ' swap. For example, rows of 27.0, 25.5 and 24.0 with 24.0 replaced by 26.0 give a
                ' new value of 25.5, not the newcomer's own 26.0.
                sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & ID_chi_tieu
                Dim dv_Diem As DataView = mclsDM.LoadDanhMuc(sSQL).DefaultView
                If dv_Diem.Count > 0 Then
                    ' If MIN returns NULL, its text is empty and the preset mTong_diem is kept.
                    ' The Diem_chuan lookup finds the Diem_Chuan alias because DataTable column
                    ' lookups fall back to a case-insensitive match.
                    If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then Diem_chuan = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                End If
                ' Every TS_PhuongAnTuyenSinh_LoaiTuyen row with this ID_chi_tieu gets the new
                ' Diem_chuan.
                sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set Diem_chuan=" & ConvertNumberSQL(Diem_chuan) & " WHERE ID_chi_tieu=" & ID_chi_tieu
                mclsDM.Execute(sSQL)
                'Lấy TBCM của thí sinh vừa bị tuột điểm từ Nguyện vọng 2 trở đi nếu diểm bị tuột rơi vào...
                sSQL = "SELECT b.ID AS ID_thi_sinh,a.*,isnull(Diem_khu_vuc,0) Diem_khu_vuc,isnull(Diem_uu_tien,0) Diem_uu_tien FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_HSXT_HocBa=b.ID_Register LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID  WHERE b.ID=" & dt_Diem.Rows(dt_Diem.Rows.Count - 1)("ID_thi_sinh")
                ' bRT records whether the evicted candidate has been placed again. Each later
                ' choice block checks it, so at most one choice is used per eviction.
                bRT = False
                Dim dt_ThiSinhBiTuot_NguyenVong As DataTable = mclsDM.LoadDanhMuc(sSQL)
                'Nếu Thí sinh nào bị tuột điểm về nguyện vọng sau thì kiểm tra xem có đạt được quyền được vào nguyện vọng sau không để đưa vào...
                If dt_ThiSinhBiTuot_NguyenVong.Rows.Count > 0 Then
                    ' Only the first row is used. The two bonus values are added unchanged to
                    ' whichever choice's Diem_k is tried below.
                    Dim Diem_KhuVuc, Diem_UuTien As Double
                    Diem_KhuVuc = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_khu_vuc")
                    Diem_UuTien = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_uu_tien")
                    Dim dt_NganhChiTieu As DataTable

                    ' Choice 1 is tried whenever its flag is set, with no limit from mNguyen_vong.
                    ' It can only take a free seat; a full choice-1 list is never displaced into
                    ' from here.
                    If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Nguyen_vong_1") Then
                        ' The list for choice 1 is found by plan text, admission type, round and
                        ' Ma_nganh_1. ChuoiSQL keeps quotes in those texts from ending the
                        ' literal.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=N'" & ChuoiSQL(cmbPhuong_An.Text.Trim) & "' And ID_hinh_thuc_tuyen_sinh=" & mLoai_tuyen & " AND ID_dot_tuyen=" & mID_dot_tuyen & " And Ma_nganh=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_1").ToString.Trim) & "'"
                        dt_NganhChiTieu = mclsDM.LoadDanhMuc(sSQL)
                        ' A free seat means Chi_tieu is greater than So_thi_sinh_trung_tuyen. With
                        ' Chi_tieu 50 and 49 admitted, the candidate is inserted; at 50 of 50 this
                        ' choice is skipped and the search moves on to choice 2.
                        If dt_NganhChiTieu.Rows.Count > 0 AndAlso dt_NganhChiTieu.Rows(0)("Chi_tieu") > dt_NganhChiTieu.Rows(0)("So_thi_sinh_trung_tuyen") Then
                            'Khi biết Nguuen vong nào đạt yêu cầu thì dễ rồi...
                            'Lấy TBCM theo tổ hợp môn...
                            sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_1=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_HSXT_Hocba").ToString.Trim) & "' AND Ma_nganh_1= N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_1").ToString.Trim) & "'"
                            Dim mDiem_mon_hoc As String = ""
                            Dim dt_Diem_tohop_mon As DataTable = mclsDM.LoadDanhMuc(sSQL)
                            ' Builds a " | " separated text of the subject scores in the order the
                            ' query returns them. For example, 8.456, 7 and 10 become "8.46 | 7.00
                            ' | 10".
                            For mRow = 0 To dt_Diem_tohop_mon.Rows.Count - 1
                                Dim mKetqua_Mongia As String = Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2).ToString
                                ' A score that rounds to exactly 10 is written as "10" without
                                ' decimals. Every other score goes through FormatNumber with two
                                ' decimals, which follows the current culture's separators.
                                If Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2) = 10 Then
                                    mKetqua_Mongia = 10
                                Else
                                    mKetqua_Mongia = FormatNumber(Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2), 2).ToString
                                End If
                                If mDiem_mon_hoc.Trim = "" Then
                                    mDiem_mon_hoc = mKetqua_Mongia
                                Else
                                    mDiem_mon_hoc = mDiem_mon_hoc & " | " & mKetqua_Mongia
                                End If
                            Next
                            Dim mDiem_XT, mTong_diem_XT As Double
                            ' Diem_1 is read directly, whereas choices 2 to 6 fall back to 0 when
                            ' their Diem_k is empty.
                            mDiem_XT = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_1")
                            ' For example, Diem_1 21.5 with area bonus 0.5 and priority bonus 1
                            ' gives mTong_diem_XT 23. Diem_chenh_to_hop is stored as 0 for every
                            ' resettled row.
                            mTong_diem_XT = Math.Round(mDiem_XT + Diem_KhuVuc + Diem_UuTien, 2)
                            ' Nguyen_vong is written as the literal 1, so the stored row records
                            ' which choice admitted the candidate.
                            sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & "," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh") & ",1," & ConvertNumberSQL(mDiem_XT) & "," & ConvertNumberSQL(Diem_KhuVuc) & "," & ConvertNumberSQL(Diem_UuTien) & "," & ConvertNumberSQL(mTong_diem_XT) & ",0," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_1") & ",'" & mDiem_mon_hoc & "')"
                            mclsDM.Execute(sSQL)
                            ' The list gained a row, so its Diem_chuan is recomputed from
                            ' MIN(Tong_diem). The result reuses mTong_diem_XT, which is no longer
                            ' needed as the candidate's total.
                            sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            dv_Diem = mclsDM.LoadDanhMuc(sSQL).DefaultView
                            If dv_Diem.Count > 0 Then
                                If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then mTong_diem_XT = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                            End If
                            ' A seat was taken without evicting anyone, so So_thi_sinh_trung_tuyen
                            ' is incremented in the same statement that stores the new Diem_chuan.
                            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set So_thi_sinh_trung_tuyen=So_thi_sinh_trung_tuyen+1,Diem_chuan=" & ConvertNumberSQL(mTong_diem_XT) & " WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            mclsDM.Execute(sSQL)
                            ' Marks the candidate as placed so that choices 2 to 6 are skipped.
                            bRT = True
                        End If
                    End If
                    'Từ nguyện vọng này trở đi.....
                    If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Nguyen_vong_2") And Not bRT And mNguyen_vong >= 2 Then
                        ' Same lookup as for choice 1 but keyed on Ma_nganh_2. The blocks below
                        ' read Rows(0) of the result directly.
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=N'" & ChuoiSQL(cmbPhuong_An.Text.Trim) & "' AND ID_hinh_thuc_tuyen_sinh=" & mLoai_tuyen & "  AND ID_dot_tuyen=" & mID_dot_tuyen & " AND Ma_nganh=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_2").ToString.Trim) & "'"
                        dt_NganhChiTieu = mclsDM.LoadDanhMuc(sSQL)
                        'Lấy TBCM theo tổ hợp môn...
                        sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_2=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_HSXT_Hocba").ToString.Trim) & "' AND Ma_nganh_2= N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_2").ToString.Trim) & "'"
                        Dim mDiem_mon_hoc As String = ""
                        Dim dt_Diem_tohop_mon As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        For mRow = 0 To dt_Diem_tohop_mon.Rows.Count - 1
                            Dim mKetqua_Mongia As String = Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2).ToString
                            If Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2) = 10 Then
                                mKetqua_Mongia = 10
                            Else
                                mKetqua_Mongia = FormatNumber(Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2), 2).ToString
                            End If
                            If mDiem_mon_hoc.Trim = "" Then
                                mDiem_mon_hoc = mKetqua_Mongia
                            Else
                                mDiem_mon_hoc = mDiem_mon_hoc & " | " & mKetqua_Mongia
                            End If
                        Next
                        Dim mDiem_XT As Double = 0
                        Dim mTong_diem_XT As Double
                        ' An empty Diem_2 leaves mDiem_XT at 0, so the total becomes the bonuses
                        ' alone.
                        If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_2").ToString.Trim <> "" Then mDiem_XT = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_2")
                        mTong_diem_XT = Math.Round(mDiem_XT + Diem_KhuVuc + Diem_UuTien, 2)
                        ' With a free seat the candidate is added and the counter incremented, as
                        ' for choice 1. Otherwise the code tries to displace the lowest row of
                        ' this list.
                        If dt_NganhChiTieu.Rows(0)("Chi_tieu") > dt_NganhChiTieu.Rows(0)("So_thi_sinh_trung_tuyen") Then
                            sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & "," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh") & ",2," & ConvertNumberSQL(mDiem_XT) & "," & ConvertNumberSQL(Diem_KhuVuc) & "," & ConvertNumberSQL(Diem_UuTien) & "," & ConvertNumberSQL(mTong_diem_XT) & ",0," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_2") & ",'" & mDiem_mon_hoc & "')"
                            mclsDM.Execute(sSQL)
                            sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            dv_Diem = mclsDM.LoadDanhMuc(sSQL).DefaultView
                            If dv_Diem.Count > 0 Then
                                If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then mTong_diem_XT = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                            End If
                            ' Same increment and Diem_chuan refresh as in the choice-1 block,
                            ' applied to the choice-2 list.
                            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set  So_thi_sinh_trung_tuyen=So_thi_sinh_trung_tuyen+1,Diem_chuan=" & ConvertNumberSQL(mTong_diem_XT) & " WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            mclsDM.Execute(sSQL)
                            bRT = True
                        Else
                            ' The choice-2 list is full, so it is re-read lowest-last to see
                            ' whether the candidate can evict someone there.
                            sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                            Dim dt_CuThi_Cu As DataTable = mclsDM.LoadDanhMuc(sSQL)
                            If dt_CuThi_Cu.Rows.Count > 0 Then 'Đến đây kiểm tra xem Ng0oài ko còn có thằng nào thấp điểm mình đang có để thay thế nó vào vị trí đó không...
                                ' Same strict test as at the top of the method. An equal total
                                ' does not evict, and bRT stays False so choice 3 may still be
                                ' tried.
                                If mTong_diem_XT > dt_CuThi_Cu.Rows(dt_CuThi_Cu.Rows.Count - 1)("Tong_diem") Then
                                    'Đệ qui lại....sau đó thì nhét nó vào hết vòng lặp
                                    bRT = True
                                    ' bRT is set before the call because the recursive call
                                    ' performs the swap itself, inserting this candidate on choice
                                    ' 2 and then resettling the candidate it evicts.
                                    ' Diem_chenh_to_hop is passed as 0, and mNguyen_vong 2 limits
                                    ' how far that next evicted candidate may fall back.
                                    DeQui_XetTuyen(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh"), dt_NganhChiTieu.Rows(0)("ID_chi_tieu"), 2, mDiem_XT, Diem_KhuVuc, Diem_UuTien, mTong_diem_XT, 0, dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_2"), mDiem_mon_hoc)
                                End If
                            End If
                        End If
                    End If
                    ' Choice 3 repeats the choice-2 logic with the _3 columns, the literal 3 and a
                    ' recursion limit of 3. It runs only if choices 1 and 2 left the candidate
                    ' unplaced.
                    If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Nguyen_vong_3") And Not bRT And mNguyen_vong >= 3 Then
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=N'" & ChuoiSQL(cmbPhuong_An.Text.Trim) & "' AND ID_hinh_thuc_tuyen_sinh=" & mLoai_tuyen & "  AND ID_dot_tuyen=" & mID_dot_tuyen & " AND Ma_nganh=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_3").ToString.Trim) & "'"
                        dt_NganhChiTieu = mclsDM.LoadDanhMuc(sSQL)
                        'Lấy TBCM theo tổ hợp môn...
                        sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_3=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_HSXT_Hocba").ToString.Trim) & "' AND Ma_nganh_3= N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_3").ToString.Trim) & "'"
                        Dim mDiem_mon_hoc As String = ""
                        Dim dt_Diem_tohop_mon As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        For mRow = 0 To dt_Diem_tohop_mon.Rows.Count - 1
                            Dim mKetqua_Mongia As String = Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2).ToString
                            If Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2) = 10 Then
                                mKetqua_Mongia = 10
                            Else
                                mKetqua_Mongia = FormatNumber(Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2), 2).ToString
                            End If
                            If mDiem_mon_hoc.Trim = "" Then
                                mDiem_mon_hoc = mKetqua_Mongia
                            Else
                                mDiem_mon_hoc = mDiem_mon_hoc & " | " & mKetqua_Mongia
                            End If
                        Next
                        Dim mDiem_XT As Double = 0
                        Dim mTong_diem_XT As Double
                        ' An empty Diem_3 counts as 0 before the bonuses are added.
                        If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_3").ToString.Trim <> "" Then mDiem_XT = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_3")
                        mTong_diem_XT = Math.Round(mDiem_XT + Diem_KhuVuc + Diem_UuTien, 2)
                        ' A free seat in the choice-3 list takes the candidate directly; otherwise
                        ' eviction is tried.
                        If dt_NganhChiTieu.Rows(0)("Chi_tieu") > dt_NganhChiTieu.Rows(0)("So_thi_sinh_trung_tuyen") Then
                            sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & "," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh") & ",3," & ConvertNumberSQL(mDiem_XT) & "," & ConvertNumberSQL(Diem_KhuVuc) & "," & ConvertNumberSQL(Diem_UuTien) & "," & ConvertNumberSQL(mTong_diem_XT) & ",0," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_3") & ",'" & mDiem_mon_hoc & "')"
                            mclsDM.Execute(sSQL)
                            sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            dv_Diem = mclsDM.LoadDanhMuc(sSQL).DefaultView
                            If dv_Diem.Count > 0 Then
                                If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then mTong_diem_XT = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                            End If
                            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set  So_thi_sinh_trung_tuyen=So_thi_sinh_trung_tuyen+1,Diem_chuan=" & ConvertNumberSQL(mTong_diem_XT) & " WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            mclsDM.Execute(sSQL)
                            bRT = True
                        Else
                            sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                            Dim dt_CuThi_Cu As DataTable = mclsDM.LoadDanhMuc(sSQL)
                            If dt_CuThi_Cu.Rows.Count > 0 Then 'Đến đây kiểm tra xem Ng0oài ko còn có thằng nào thấp điểm mình đang có để thay thế nó vào vị trí đó không...
                                ' Evicting here recurses with mNguyen_vong 3, so the next evicted
                                ' candidate may use choices 1 to 3.
                                If mTong_diem_XT > dt_CuThi_Cu.Rows(dt_CuThi_Cu.Rows.Count - 1)("Tong_diem") Then
                                    'Đệ qui lại....sau đó thì nhét nó vào hết vòng lặp
                                    bRT = True
                                    DeQui_XetTuyen(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh"), dt_NganhChiTieu.Rows(0)("ID_chi_tieu"), 3, mDiem_XT, Diem_KhuVuc, Diem_UuTien, mTong_diem_XT, 0, dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_3"), mDiem_mon_hoc)
                                End If
                            End If
                        End If
                    End If
                    ' Choice 4 uses the same pattern with the _4 columns, reached only when
                    ' mNguyen_vong is at least 4 and nothing earlier placed the candidate.
                    If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Nguyen_vong_4") And Not bRT And mNguyen_vong >= 4 Then
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=N'" & ChuoiSQL(cmbPhuong_An.Text.Trim) & "' AND ID_hinh_thuc_tuyen_sinh=" & mLoai_tuyen & "  AND ID_dot_tuyen=" & mID_dot_tuyen & "  AND Ma_nganh=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_4").ToString.Trim) & "'"
                        dt_NganhChiTieu = mclsDM.LoadDanhMuc(sSQL)
                        'Lấy TBCM theo tổ hợp môn...
                        sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_4=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_HSXT_Hocba").ToString.Trim) & "' AND Ma_nganh_4= N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_4").ToString.Trim) & "'"
                        Dim mDiem_mon_hoc As String = ""
                        Dim dt_Diem_tohop_mon As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        For mRow = 0 To dt_Diem_tohop_mon.Rows.Count - 1
                            Dim mKetqua_Mongia As String = Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2).ToString
                            If Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2) = 10 Then
                                mKetqua_Mongia = 10
                            Else
                                mKetqua_Mongia = FormatNumber(Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2), 2).ToString
                            End If
                            If mDiem_mon_hoc.Trim = "" Then
                                mDiem_mon_hoc = mKetqua_Mongia
                            Else
                                mDiem_mon_hoc = mDiem_mon_hoc & " | " & mKetqua_Mongia
                            End If
                        Next
                        Dim mDiem_XT As Double = 0
                        Dim mTong_diem_XT As Double
                        ' An empty Diem_4 counts as 0.
                        If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_4").ToString.Trim <> "" Then mDiem_XT = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_4")
                        mTong_diem_XT = Math.Round(mDiem_XT + Diem_KhuVuc + Diem_UuTien, 2)
                        ' A free seat in the choice-4 list takes the candidate and increments its
                        ' counter.
                        If dt_NganhChiTieu.Rows(0)("Chi_tieu") > dt_NganhChiTieu.Rows(0)("So_thi_sinh_trung_tuyen") Then
                            sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & "," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh") & ",4," & ConvertNumberSQL(mDiem_XT) & "," & ConvertNumberSQL(Diem_KhuVuc) & "," & ConvertNumberSQL(Diem_UuTien) & "," & ConvertNumberSQL(mTong_diem_XT) & ",0," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_4") & ",'" & mDiem_mon_hoc & "')"
                            mclsDM.Execute(sSQL)
                            sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            dv_Diem = mclsDM.LoadDanhMuc(sSQL).DefaultView
                            If dv_Diem.Count > 0 Then
                                If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then mTong_diem_XT = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                            End If
                            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set  So_thi_sinh_trung_tuyen=So_thi_sinh_trung_tuyen+1,Diem_chuan=" & ConvertNumberSQL(mTong_diem_XT) & " WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            mclsDM.Execute(sSQL)
                            bRT = True
                        Else
                            sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                            Dim dt_CuThi_Cu As DataTable = mclsDM.LoadDanhMuc(sSQL)
                            If dt_CuThi_Cu.Rows.Count > 0 Then 'Đến đây kiểm tra xem Ng0oài ko còn có thằng nào thấp điểm mình đang có để thay thế nó vào vị trí đó không...
                                ' If the choice-4 list is full and its lowest total is strictly
                                ' below the candidate's, the candidate evicts that row through
                                ' recursion with mNguyen_vong 4.
                                If mTong_diem_XT > dt_CuThi_Cu.Rows(dt_CuThi_Cu.Rows.Count - 1)("Tong_diem") Then
                                    'Đệ qui lại....sau đó thì nhét nó vào hết vòng lặp
                                    bRT = True
                                    DeQui_XetTuyen(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh"), dt_NganhChiTieu.Rows(0)("ID_chi_tieu"), 4, mDiem_XT, Diem_KhuVuc, Diem_UuTien, mTong_diem_XT, 0, dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_4"), mDiem_mon_hoc)
                                End If
                            End If
                        End If
                    End If
                    ' Choice 5 uses the same pattern with the _5 columns and requires mNguyen_vong
                    ' of at least 5.
                    If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Nguyen_vong_5") And Not bRT And mNguyen_vong >= 5 Then
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=N'" & ChuoiSQL(cmbPhuong_An.Text.Trim) & "' AND ID_hinh_thuc_tuyen_sinh=" & mLoai_tuyen & "  AND ID_dot_tuyen=" & mID_dot_tuyen & "  AND Ma_nganh=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_5").ToString.Trim) & "'"
                        dt_NganhChiTieu = mclsDM.LoadDanhMuc(sSQL)
                        'Lấy TBCM theo tổ hợp môn...
                        sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_5=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_HSXT_Hocba").ToString.Trim) & "' AND Ma_nganh_5= N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_5").ToString.Trim) & "'"
                        Dim mDiem_mon_hoc As String = ""
                        Dim dt_Diem_tohop_mon As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        For mRow = 0 To dt_Diem_tohop_mon.Rows.Count - 1
                            Dim mKetqua_Mongia As String = Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2).ToString
                            If Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2) = 10 Then
                                mKetqua_Mongia = 10
                            Else
                                mKetqua_Mongia = FormatNumber(Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2), 2).ToString
                            End If
                            If mDiem_mon_hoc.Trim = "" Then
                                mDiem_mon_hoc = mKetqua_Mongia
                            Else
                                mDiem_mon_hoc = mDiem_mon_hoc & " | " & mKetqua_Mongia
                            End If
                        Next
                        Dim mDiem_XT As Double = 0
                        Dim mTong_diem_XT As Double
                        ' An empty Diem_5 counts as 0.
                        If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_5").ToString.Trim <> "" Then mDiem_XT = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_5")
                        mTong_diem_XT = Math.Round(mDiem_XT + Diem_KhuVuc + Diem_UuTien, 2)
                        ' A free seat in the choice-5 list takes the candidate; otherwise eviction
                        ' is tried.
                        If dt_NganhChiTieu.Rows(0)("Chi_tieu") > dt_NganhChiTieu.Rows(0)("So_thi_sinh_trung_tuyen") Then
                            sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & "," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh") & ",5," & ConvertNumberSQL(mDiem_XT) & "," & ConvertNumberSQL(Diem_KhuVuc) & "," & ConvertNumberSQL(Diem_UuTien) & "," & ConvertNumberSQL(mTong_diem_XT) & ",0," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_5") & ",'" & mDiem_mon_hoc & "')"
                            mclsDM.Execute(sSQL)
                            sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            dv_Diem = mclsDM.LoadDanhMuc(sSQL).DefaultView
                            If dv_Diem.Count > 0 Then
                                If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then mTong_diem_XT = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                            End If
                            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set  So_thi_sinh_trung_tuyen=So_thi_sinh_trung_tuyen+1,Diem_chuan=" & ConvertNumberSQL(mTong_diem_XT) & " WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            mclsDM.Execute(sSQL)
                            bRT = True
                        Else
                            sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                            Dim dt_CuThi_Cu As DataTable = mclsDM.LoadDanhMuc(sSQL)
                            If dt_CuThi_Cu.Rows.Count > 0 Then 'Đến đây kiểm tra xem Ng0oài ko còn có thằng nào thấp điểm mình đang có để thay thế nó vào vị trí đó không...
                                ' Eviction on choice 5 recurses with mNguyen_vong 5.
                                If mTong_diem_XT > dt_CuThi_Cu.Rows(dt_CuThi_Cu.Rows.Count - 1)("Tong_diem") Then
                                    'Đệ qui lại....sau đó thì nhét nó vào hết vòng lặp
                                    bRT = True
                                    DeQui_XetTuyen(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh"), dt_NganhChiTieu.Rows(0)("ID_chi_tieu"), 5, mDiem_XT, Diem_KhuVuc, Diem_UuTien, mTong_diem_XT, 0, dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_5"), mDiem_mon_hoc)
                                End If
                            End If
                        End If
                    End If
                    ' Choice 6 is the last one tried. If it is skipped or fails, the evicted
                    ' candidate stays out of every list.
                    If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Nguyen_vong_6") And Not bRT And mNguyen_vong >= 6 Then
                        sSQL = "SELECT * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=N'" & ChuoiSQL(cmbPhuong_An.Text.Trim) & "' AND ID_hinh_thuc_tuyen_sinh=" & mLoai_tuyen & "  AND ID_dot_tuyen=" & mID_dot_tuyen & " AND Ma_nganh=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_6").ToString.Trim) & "'"
                        dt_NganhChiTieu = mclsDM.LoadDanhMuc(sSQL)
                        'Lấy TBCM theo tổ hợp môn...
                        sSQL = "Select TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b On a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c On b.To_hop_mon_6=c.ID And a.ID_mon In (Select ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_HSXT_Hocba").ToString.Trim) & "' AND Ma_nganh_6= N'" & ChuoiSQL(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Ma_nganh_6").ToString.Trim) & "'"
                        Dim mDiem_mon_hoc As String = ""
                        Dim dt_Diem_tohop_mon As DataTable = mclsDM.LoadDanhMuc(sSQL)
                        For mRow = 0 To dt_Diem_tohop_mon.Rows.Count - 1
                            Dim mKetqua_Mongia As String = Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2).ToString
                            If Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2) = 10 Then
                                mKetqua_Mongia = 10
                            Else
                                mKetqua_Mongia = FormatNumber(Math.Round(dt_Diem_tohop_mon.Rows(mRow)("TBCM"), 2), 2).ToString
                            End If
                            If mDiem_mon_hoc.Trim = "" Then
                                mDiem_mon_hoc = mKetqua_Mongia
                            Else
                                mDiem_mon_hoc = mDiem_mon_hoc & " | " & mKetqua_Mongia
                            End If
                        Next
                        Dim mDiem_XT As Double = 0
                        Dim mTong_diem_XT As Double
                        ' An empty Diem_6 counts as 0.
                        If dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_6").ToString.Trim <> "" Then mDiem_XT = dt_ThiSinhBiTuot_NguyenVong.Rows(0)("Diem_6")
                        mTong_diem_XT = Math.Round(mDiem_XT + Diem_KhuVuc + Diem_UuTien, 2)
                        ' A free seat in the choice-6 list takes the candidate and increments its
                        ' counter.
                        If dt_NganhChiTieu.Rows(0)("Chi_tieu") > dt_NganhChiTieu.Rows(0)("So_thi_sinh_trung_tuyen") Then
                            sSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & "," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh") & ",6," & ConvertNumberSQL(mDiem_XT) & "," & ConvertNumberSQL(Diem_KhuVuc) & "," & ConvertNumberSQL(Diem_UuTien) & "," & ConvertNumberSQL(mTong_diem_XT) & ",0," & dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_6") & ",'" & mDiem_mon_hoc & "')"
                            mclsDM.Execute(sSQL)
                            sSQL = "SELECT MIN(Tong_diem) AS Diem_Chuan FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            dv_Diem = mclsDM.LoadDanhMuc(sSQL).DefaultView
                            If dv_Diem.Count > 0 Then
                                If dv_Diem(0)("Diem_chuan").ToString.Trim <> "" Then mTong_diem_XT = Math.Round(dv_Diem(0)("Diem_chuan"), 2)
                            End If
                            sSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set  So_thi_sinh_trung_tuyen=So_thi_sinh_trung_tuyen+1,Diem_chuan=" & ConvertNumberSQL(mTong_diem_XT) & " WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu")
                            mclsDM.Execute(sSQL)
                            bRT = True
                        Else
                            sSQL = "SELECT ID_thi_sinh,Tong_diem FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt_NganhChiTieu.Rows(0)("ID_chi_tieu") & " ORDER BY Tong_Diem DESC"
                            Dim dt_CuThi_Cu As DataTable = mclsDM.LoadDanhMuc(sSQL)
                            If dt_CuThi_Cu.Rows.Count > 0 Then 'Đến đây kiểm tra xem Ng0oài ko còn có thằng nào thấp điểm mình đang có để thay thế nó vào vị trí đó không...
                                ' Eviction on choice 6 recurses with mNguyen_vong 6, so the next
                                ' evicted candidate may try any of its six choices.
                                If mTong_diem_XT > dt_CuThi_Cu.Rows(dt_CuThi_Cu.Rows.Count - 1)("Tong_diem") Then
                                    'Đệ qui lại....sau đó thì nhét nó vào hết vòng lặp
                                    bRT = True
                                    DeQui_XetTuyen(dt_ThiSinhBiTuot_NguyenVong.Rows(0)("ID_thi_sinh"), dt_NganhChiTieu.Rows(0)("ID_chi_tieu"), 6, mDiem_XT, Diem_KhuVuc, Diem_UuTien, mTong_diem_XT, 0, dt_ThiSinhBiTuot_NguyenVong.Rows(0)("To_hop_mon_6"), mDiem_mon_hoc)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares text for embedding between single quotes in the SQL strings built above.
    ''' </summary>
    Private Shared Function ChuoiSQL(ByVal s As String) As String
        ' Nothing becomes an empty string, so a missing value is inserted as '' instead of raising
        ' an error.
        If s Is Nothing Then Return ""
        ' Each single quote is doubled, as SQL requires inside a quoted literal. For example, O'Ha
        ' becomes O''Ha.
        Return s.Replace("'", "''")
    End Function

End Class
