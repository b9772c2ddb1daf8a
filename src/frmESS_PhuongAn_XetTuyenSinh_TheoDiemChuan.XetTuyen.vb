' Runs three actions on the admission plan chosen by year, plan number and round: admitting
' candidates by cutoff score, deleting the plan, and locking ticked programmes. Plan rows in
' TS_PhuongAnTuyenSinh are picked by those keys plus a Hoc_ba flag read from
' optXetTheo_TrungHocPTQG. Per-candidate results sit in TS_PhuongAn_TuyenSinh_ChiTiet, linked by
' ID_chi_tieu. Admission clears and refills results only for rows with Lock=0, so locking a
' programme keeps its results out of later runs. When an action completes, it calls
' cmbID_chuyen_nganh_SelectedIndexChanged to reload the view.
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes admitted candidates for the unlocked programmes of the selected plan. Errors
    ''' outside the inner Try reach the outer Catch, which is empty, so they end the run without a
    ''' message.
    ''' </summary>
    Private Sub btnXetTuyen_Click(sender As Object, e As EventArgs) Handles btnXetTuyen.Click
        Try


            ' All three selections are required because each one filters the plan rows.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub

            Dim strSQL As String = ""
            Dim intNam_tuyen_sinh As Integer = 0
            Dim intPhuong_An As Integer = 0
            ' The round comes from SelectedValue, while the year and plan number below are parsed
            ' from the displayed text.
            Dim intDot_Tuyen As Integer = cmbDot_tuyen.SelectedValue


            If cmbPhuong_An.Text.Trim <> "" Then intPhuong_An = cmbPhuong_An.Text
            If cmbNam_tuyen_sinh.Text.Trim <> "" Then intNam_tuyen_sinh = cmbNam_tuyen_sinh.Text.Trim

            ' Hoc_ba is 0 when the national-exam option is checked and 1 otherwise. Only Lock=0
            ' rows are cleared, so locked programmes keep their results.
            strSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu In (Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh WHERE Lock=0 And Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_An=" & intPhuong_An & " AND  ID_dot_tuyen=" & intDot_Tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & ")"
            mclsDM.Execute(strSQL)
            ' Resetting the count matters because the loop below continues counting from the
            ' stored So_thi_sinh_trung_tuyen.
            strSQL = "UPDATE TS_PhuongAnTuyenSinh Set So_thi_sinh_trung_tuyen=0 WHERE Lock=0 And Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_An=" & intPhuong_An & " AND  ID_dot_tuyen=" & intDot_Tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)
            mclsDM.Execute(strSQL)

            ' An error in this block is shown and ends the run, so the completion message below
            ' appears only when every programme was processed.
            Try
                ' The plan rows are read after the reset, so each unlocked programme starts with a
                ' count of 0.
                strSQL = "Select * FROM TS_PhuongAnTuyenSinh WHERE Lock=0 And Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And Phuong_An=" & intPhuong_An & " AND  ID_dot_tuyen=" & intDot_Tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)
                Dim dtvPhuong_an As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
                For intNguyenvong As Integer = 0 To dtvPhuong_an.Count - 1
                    ' A programme with an empty or "0" cutoff is skipped and gets no admitted
                    ' candidates.
                    If dtvPhuong_an(intNguyenvong)("Diem_chuan").ToString.Trim <> "" Then
                        If dtvPhuong_an(intNguyenvong)("Diem_chuan").ToString.Trim <> "0" Then

                            Dim dblDiem_chuan As Double = dtvPhuong_an(intNguyenvong)("Diem_chuan")
                            ' Selects candidates whose first choice in this round is this
                            ' programme. The data source is 1 for the national exam and 2
                            ' otherwise, which is the reverse of the Hoc_ba flag. Tong_diem adds
                            ' Diem_1, the area bonus, the priority-group bonus and the combination
                            ' offset, with nulls counted as 0. For example, 20.5 + 0.75 + 1 + 0.25
                            ' = 22.5. Candidates already recorded for this ID_chi_tieu are
                            ' excluded, and the results are ordered by Tong_diem descending.
                            strSQL = "Select * FROM (Select DISTINCT b.ID,b.ID_Register,ID_hoc_luc,b.Diem_xettotnghiep_THPT,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                & " FROM TS_DH_Dangky_nguyenvong a INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                & " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                & " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & intNam_tuyen_sinh & " And f.Ma_nganh=a.Ma_nganh_1 WHERE ID_dot_TuyenSinh=" & intDot_Tuyen & " AND ID_nguon_du_lieu=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 1, 2) _
                                & " AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dtvPhuong_an(intNguyenvong)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.ID not in (SELECT ID_thi_sinh FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dtvPhuong_an(intNguyenvong)("ID_chi_tieu") & ")) a " _
                                & "ORDER BY Tong_diem DESC"

                            Dim dtbDSThisinhxettuyen As DataTable = mclsDM.LoadDanhMuc(strSQL)
                            ' A running count that is written back after each admitted candidate.
                            Dim intSo_Thi_sinh As Integer = dtvPhuong_an(intNguyenvong)("So_thi_sinh_trung_tuyen")
                            For intDSXT As Integer = 0 To dtbDSThisinhxettuyen.Rows.Count - 1
                                ' A candidate is admitted when total ≥ cutoff. With a cutoff of
                                ' 22, a total of 22.5 is admitted and 21.9 is not. The loop does
                                ' not stop at the first failure and sets no quota, so every row is
                                ' checked.
                                If dblDiem_chuan <= dtbDSThisinhxettuyen.Rows(intDSXT)("Tong_diem") Then
                                    intSo_Thi_sinh += 1

                                    ' Loads TBCM for each subject in the candidate's chosen
                                    ' combination. The combination's comma-separated subject IDs
                                    ' are split with SplitString.
                                    strSQL = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_1=c.ID AND a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) WHERE a.ID_HSXT_Hocba=N'" & dtbDSThisinhxettuyen.Rows(intDSXT)("ID_Register").ToString.Trim.Replace("'", "''") & "' AND Ma_nganh_1= N'" & dtvPhuong_an(intNguyenvong)("Ma_nganh").ToString.Trim.Replace("'", "''") & "'"
                                    Dim strNhom_toho_mon As String = ""


                                    Dim dtbTohopmon As DataTable = mclsDM.LoadDanhMuc(strSQL)
                                    For intToHopMon As Integer = 0 To dtbTohopmon.Rows.Count - 1
                                        ' Each subject score is rounded to two decimals before it
                                        ' is formatted.
                                        Dim strDiemthanhphan As String = Math.Round(dtbTohopmon.Rows(intToHopMon)("TBCM"), 2).ToString
                                        ' A score of exactly 10 is written as "10". Other scores
                                        ' go through FormatNumber with two decimals, so 8.456
                                        ' becomes "8.46" and 7 becomes "7.00".
                                        If Math.Round(dtbTohopmon.Rows(intToHopMon)("TBCM"), 2) = 10 Then

                                            strDiemthanhphan = 10
                                        Else
                                            strDiemthanhphan = FormatNumber(Math.Round(dtbTohopmon.Rows(intToHopMon)("TBCM"), 2), 2).ToString

                                        End If
                                        ' Joins the scores with " | ", for example "8.46 | 7.00 |
                                        ' 10", to store them as Diem_chi_tiet.
                                        If strNhom_toho_mon.Trim = "" Then
                                            strNhom_toho_mon = strDiemthanhphan
                                        Else
                                            strNhom_toho_mon &= " | " & strDiemthanhphan
                                        End If
                                    Next
                                    ' Nguyen_vong is always 1 here, and Tong_diem is rounded to
                                    ' two decimals. Numeric values pass through ConvertNumberSQL
                                    ' before they are placed into the SQL text.
                                    strSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,ID_thi_sinh,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dtvPhuong_an(intNguyenvong)("ID_chi_tieu") & "," & dtbDSThisinhxettuyen.Rows(intDSXT)("ID") & ",1," & ConvertNumberSQL(dtbDSThisinhxettuyen.Rows(intDSXT)("Diem")) & "," & ConvertNumberSQL(dtbDSThisinhxettuyen.Rows(intDSXT)("Diem_uu_tien_khuvuc")) & "," & ConvertNumberSQL(dtbDSThisinhxettuyen.Rows(intDSXT)("Diem_uu_tien_doituong")) & "," & ConvertNumberSQL(Math.Round(dtbDSThisinhxettuyen.Rows(intDSXT)("Tong_diem"), 2)) & "," & ConvertNumberSQL(dtbDSThisinhxettuyen.Rows(intDSXT)("Diem_chenh_to_hop")) & "," & dtbDSThisinhxettuyen.Rows(intDSXT)("To_hop_mon_1") & ",'" & strNhom_toho_mon & "')"
                                    mclsDM.Execute(strSQL)
                                    ' Updating after each insert keeps the stored count equal to
                                    ' the rows inserted so far if a later step fails.
                                    strSQL = "UPDATE TS_PhuongAnTuyenSinh SET So_thi_sinh_trung_tuyen=" & intSo_Thi_sinh & " WHERE ID_chi_tieu=" & dtvPhuong_an(intNguyenvong)("ID_chi_tieu")
                                    mclsDM.Execute(strSQL)
                                End If
                            Next
                        End If
                    End If
                Next
            Catch ex As Exception
                ' The deletes and resets above have already run, so an error here leaves partial
                ' results in place.
                ThongBao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try
            ThongBao("Bạn đã xét tuyển theo Điểm chuẩn xong!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the whole plan for the selected keys after confirmation. There is no Lock filter, so
    ''' locked rows are deleted too.
    ''' </summary>
    Private Sub btnXoaPhuongAn_Click(sender As Object, e As EventArgs) Handles btnXoaPhuongAn.Click
        Try
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Exit Sub
            Dim intDot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            ' Answering No leaves the data untouched.
            If ThongBao("Bạn có muốn xóa phương án này không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = vbNo Then Exit Sub
            Dim strSQL As String = ""

            ' Detail rows are deleted first because they are found through a subquery on the plan
            ' rows. Deleting the plan rows first would leave those details unreachable. CInt
            ' throws on non-numeric text, and the empty Catch silently ends the handler.
            strSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu in (SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " AND ID_dot_tuyen=" & intDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) & ")"
            mclsDM.Execute(strSQL)

            strSQL = "DELETE   TS_PhuongAnTuyenSinh WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & "  AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " AND ID_dot_tuyen=" & intDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)

            mclsDM.Execute(strSQL)


            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Locks the ticked programmes of the current plan by setting Lock=1. There is no Try block
    ''' here, so database errors propagate to the caller.
    ''' </summary>
    Private Sub btnKhoaPhuongAn_Click(sender As Object, e As EventArgs) Handles btnKhoaPhuongAn.Click
        Dim intDot_tuyen As Integer = cmbDot_tuyen.SelectedValue
        Dim strSQL As String = ""

        If cmbDot_tuyen.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Then
            ThongBao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim intNam_tuyen_sinh As Integer = 0
        Dim intPhuong_An As Integer = 0

        If cmbPhuong_An.Text.Trim <> "" Then intPhuong_An = cmbPhuong_An.Text
        If cmbNam_tuyen_sinh.Text.Trim <> "" Then intNam_tuyen_sinh = cmbNam_tuyen_sinh.Text.Trim

        ' The grid's DataSource is read as a DataView, and its Chon column marks the ticked rows.
        Dim dtvNguyenvong As DataView = grvNganh_PhuongAn.DataSource
        Dim blnkhoa As Boolean = False
        For intDong As Integer = 0 To dtvNguyenvong.Count - 1
            If dtvNguyenvong(intDong)("Chon") Then
                ' Checks that the ticked programme exists in the current plan keys. The update
                ' below then uses the ID_chi_tieu stored in the grid row.
                strSQL = "Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh WHERE Ma_nganh=N'" & dtvNguyenvong(intDong)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND Nam_tuyen_sinh=" & intNam_tuyen_sinh & " AND Phuong_An=" & intPhuong_An & " AND ID_dot_tuyen=" & intDot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)
                Dim dtbThongTinKQXT As DataTable = mclsDM.LoadDanhMuc(strSQL)
                If dtbThongTinKQXT.Rows.Count > 0 Then
                    strSQL = "UPDATE TS_PhuongAnTuyenSinh SET Lock=1 WHERE ID_chi_tieu=" & dtvNguyenvong(intDong)("ID_chi_tieu")
                    mclsDM.Execute(strSQL)
                    blnkhoa = True
                End If
            End If
        Next
        ' blnkhoa is set only if at least one ticked row matched a plan row. Otherwise the user is
        ' asked to tick a programme, and the view is not reloaded.
        If blnkhoa = True Then
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
            ThongBao("Khóa thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Else
            ThongBao("Bạn tích chọn Mã ngành tuyển sinh cần khóa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If

    End Sub

End Class
