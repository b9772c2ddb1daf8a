' Imports an Excel workbook and exposes a chosen sheet as a data view, and rebuilds admission
' results by cutoff score for one recruitment round, plan and admission type. Opening a file fills
' the sheet list from the shared workbook and sets xlsFileName; choosing a sheet then turns that
' sheet into dv_Exell, so a file must be opened before a sheet can be picked. The admission
' handler works through mclsDM. It clears the results of the unlocked quota rows, then for each
' major selects qualifying first-choice candidates, writes one detail row per candidate and keeps
' the quota row's admitted count in step. Two further buttons open dialogs for the selected round
' or the focused major.
Imports System
Imports System.Data
Imports ESSUtility
Imports Spire.Xls

Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Points the file dialog at the application folder, with the .xls filter preselected; on OK it
    ''' loads the file into the shared workbook and lists every worksheet name for selection.
    ''' </summary>
    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        With dlgOpenFile
            .InitialDirectory = Application.StartupPath
            .Filter = "Tệp Excel Cũ (*.xls)|*.xls|Tệp Excel Mới (*.xlsx)|*.xlsx"
            .FilterIndex = 1
        End With

        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor

            xlsFileName = dlgOpenFile.FileName
            workbook.LoadFromFile(xlsFileName)

            ' Cleared first so the list holds only the sheets of the file just loaded.
            cmbChonFile1.Items.Clear()
            For i1 As Integer = 0 To workbook.Worksheets.Count - 1
                cmbChonFile1.Items.Add(workbook.Worksheets(i1).Name)
            Next

            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Converts the chosen worksheet into a DataTable and keeps its default view in dv_Exell for
    ''' later use.
    ''' </summary>
    Private Sub cmbChonFile1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChonFile1.SelectedIndexChanged
        If cmbChonFile1.SelectedIndex < 0 Then
            Return
        End If

        Cursor = Cursors.WaitCursor

        If xlsFileName.Trim() <> "" Then
            Try
                ' ### Load WorkSheet into DataSource of Grid
                Dim xlsTable As New Data.DataTable
                Dim ws As Worksheet
                ' Looked up by name, because the combo items are the sheet names added when the
                ' file was opened.
                ws = workbook.Worksheets.Item(cmbChonFile1.SelectedItem)
                xlsTable = ws.ExportDataTable()

                ' Assigned only when the export succeeds, so after a failure dv_Exell still holds
                ' the previously loaded sheet.
                dv_Exell = xlsTable.DefaultView

            Catch ex As Exception
                ' The message tells the user that Excel column names must not repeat, and adds the
                ' exception text.
                Thongbao("Tên cột dữ liệu trong bảng Excel không được trùng tên." & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Re-runs admission for the selected round, plan and admission type, replacing earlier results
    ''' of unlocked quota rows only.
    ''' </summary>
    Private Sub cmdXetPhiChinhQuy_Click(sender As Object, e As EventArgs) Handles cmdXetPhiChinhQuy.Click
        Try
            ' All four selections are required; without one of them the click does nothing.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub

            Dim strSQL As String = ""
            Dim Phuong_An As Integer = 0
            Dim ID_dot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim ID_hinh_thuc As Integer = cmbLoai_Tuyen.SelectedValue

            If cmbPhuong_An.Text.Trim <> "" Then
                ' A non-numeric plan text raises here and is reported by the outermost handler,
                ' so nothing is deleted.
                Phuong_An = cmbPhuong_An.Text
            End If

            ' Only details of quota rows with Lock=0 are removed, so results under locked rows
            ' survive and keep excluding their candidates below.
            strSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu In " &
                    "(Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & ID_hinh_thuc & " And Phuong_An=" & Phuong_An & " AND  ID_dot_tuyen=" & ID_dot_tuyen & ")"
            mclsDM.Execute(strSQL)

            ' Because the counts are reset before the quota rows are reloaded, each major's
            ' running count below starts from 0.
            strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set So_thi_sinh_trung_tuyen=0 WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & ID_hinh_thuc & " And Phuong_An=" & Phuong_An & " AND  ID_dot_tuyen=" & ID_dot_tuyen
            mclsDM.Execute(strSQL)

            Try
                strSQL = "Select * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & ID_hinh_thuc & " And Phuong_An=" & Phuong_An & " AND  ID_dot_tuyen=" & ID_dot_tuyen
                ' dv_Nganh holds the unlocked quota rows, one per major, each carrying its
                ' cutoffs, ID_chi_tieu and current count.
                Dim dv_Nganh As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView

                ' The progress form's maxima are sized to the number of quota rows.
                Dim form As New frmESS_ProgressBar
                form.Master_Max = dv_Nganh.Count
                form.Slave_Max = dv_Nganh.Count

                For i As Integer = 0 To dv_Nganh.Count - 1
                    ' Rows with an empty cutoff, or a cutoff whose text is "0", are skipped and
                    ' get no candidates.
                    If dv_Nganh(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dv_Nganh(i)("Diem_chuan").ToString.Trim <> "0" Then
                            ' These conversions sit outside the per-major handler, so a failure
                            ' here ends the whole run in the outer handler without the completion
                            ' message.
                            Dim Diem_chuan As Double = dv_Nganh(i)("Diem_chuan")
                            Dim Diem_chuan_thang4 As Double = dv_Nganh(i)("Diem_chuan_thang4")

                            Try
                                ' When checked, Tong_diem adds the raw 10-point Diem_TN to the
                                ' combination bonus and the area and priority points, and is
                                ' tested against Diem_chuan; e.g. 7.5 + 0 + 0.25 + 0 = 7.75 passes
                                ' a cutoff of 7.5. Otherwise Diem_TN is first scaled by 4/10 and
                                ' both totals are tested against Diem_chuan_thang4. In both modes
                                ' a 4-point total tested against Diem_chuan_thang4 is the
                                ' alternative way to pass.
                                If optThang10va4.Checked = True Then
                                    ' Picks submitted first-choice candidates for this major from
                                    ' data source 3. It drops any candidate already placed in this
                                    ' plan, round and year under any admission type, including
                                    ' those placed earlier in this loop. Results are sorted by
                                    ' Tong_diem, highest first.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT," &
                                                      "isnull(Diem_TN,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc," &
                                                      "isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop," &
                                                      "a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_TN,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem," &
                                                      "isnull(Diem_chenh_to_hop,0)+isnull(Diem_TNHe4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem_He4," &
                                                      "isnull(Diem_TNHe4,0) Diem_he4,isnull(Diem_TN,0) Diem_He10  FROM TS_DH_Dangky_nguyenvong a " &
                                                      "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " &
                                                      "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " &
                                                      "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " &
                                                      "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " &
                                                      "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID  " &
                                                      "LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " And f.Ma_nganh=a.Ma_nganh_1 " &
                                                      "WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & ID_dot_tuyen & " AND ID_nguon_du_lieu=3 AND Nguyen_vong_1=1 " &
                                                      "And a.Ma_nganh_1=N'" & dv_Nganh(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' " &
                                                      "AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN " &
                                                                                 "TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu " &
                                                                                 "INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen " &
                                                                                 "WHERE b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " &
                                                      "WHERE  ((Diem_he10>0 AND Tong_diem>=" & ConvertNumberSQL(Diem_chuan) & ") or (Diem_he4>0 AND Tong_diem_he4>=" & ConvertNumberSQL(Diem_chuan_thang4) & "))  " &
                                                      "ORDER BY Tong_diem DESC"
                                Else
                                    'Xét điểm chuẩn SP THANG CỬ NHÂN NGÀNHHHH.
                                    strSQL = "Select * FROM (Select DISTINCT t.Ma_ho_so,t.ID_thi_sinh,b.ID_hoc_luc,b.Diem_xettotnghiep_THPT," &
                                                      "isnull(Diem_TN,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc," &
                                                      "isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop," &
                                                      "a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_TN,0)*4/10+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem," &
                                                      "isnull(Diem_chenh_to_hop,0)+isnull(Diem_TNHe4,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem_He4," &
                                                      "isnull(Diem_TNHe4,0) Diem_he4,isnull(Diem_TN,0)*4/10 Diem_He10  FROM TS_DH_Dangky_nguyenvong a " &
                                                      "INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register " &
                                                      "INNER JOIN TS_HoSoThiSinh t On a.ID_HSXT_Hocba=t.Ma_ho_so " &
                                                      "LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv " &
                                                      "LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID " &
                                                      "INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID  " &
                                                      "LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " And f.Ma_nganh=a.Ma_nganh_1 " &
                                                      "WHERE THEO_THPT=0 AND b.issubmit =1 AND ID_dot_TuyenSinh=" & ID_dot_tuyen & " AND ID_nguon_du_lieu=3 AND Nguyen_vong_1=1 " &
                                                      "And a.Ma_nganh_1=N'" & dv_Nganh(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' " &
                                                      "AND t.ID_thi_sinh not in (SELECT DISTINCT ID_thi_sinh_PA FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN " &
                                                                                 "TS_PhuongAnTuyenSinh_LoaiTuyen b ON a.ID_chi_tieu=b.ID_chi_tieu " &
                                                                                 "INNER JOIN TS_DotTuyenSinh c ON b.ID_dot_tuyen=c.ID_dot_tuyen " &
                                                                                 "WHERE b.ID_dot_tuyen=" & cmbDot_tuyen.SelectedValue & " AND  Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) & " AND Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " )) a " &
                                                      "WHERE ((Diem_he10>0 AND Tong_diem>=" & ConvertNumberSQL(Diem_chuan_thang4) & ") or (Diem_he4>0 AND Tong_diem_he4>=" & ConvertNumberSQL(Diem_chuan_thang4) & ")) " &
                                                      "ORDER BY Tong_diem DESC"
                                End If

                                Dim dtSoLieu As DataTable = mclsDM.LoadDanhMuc(strSQL)

                                ' Read from the reloaded row, so it is 0 unless the reset above
                                ' matched a different set of rows.
                                Dim So_thi_sinh_trung_tuyen As Integer = dv_Nganh(i)("So_thi_sinh_trung_tuyen")

                                ' Every returned candidate is inserted, in descending Tong_diem
                                ' order.
                                For j As Integer = 0 To dtSoLieu.Rows.Count - 1
                                    Dim Found As Boolean = False
                                    So_thi_sinh_trung_tuyen += 1

                                    ' Diem fills both Diem_to_hop and Diem, Nguyen_vong is fixed
                                    ' at 1 and Tong_diem is rounded to two places (7.756 becomes
                                    ' 7.76). The stored total is the 10-point or scaled one even
                                    ' when the candidate passed on the 4-point total.
                                    strSQL = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (Diem_to_hop,ID_thi_sinh_PA,ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" &
                            ConvertNumberSQL(dtSoLieu.Rows(j)("Diem")) & "," &
                            dtSoLieu.Rows(j)("ID_thi_sinh").ToString.Trim & "," &
                            dv_Nganh(i)("ID_chi_tieu") & ",N'" &
                            dtSoLieu.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," &
                            ConvertNumberSQL(dtSoLieu.Rows(j)("Diem")) & "," &
                            ConvertNumberSQL(dtSoLieu.Rows(j)("Diem_uu_tien_khuvuc")) & "," &
                            ConvertNumberSQL(dtSoLieu.Rows(j)("Diem_uu_tien_doituong")) & "," &
                            ConvertNumberSQL(Math.Round(dtSoLieu.Rows(j)("Tong_diem"), 2)) & "," &
                            ConvertNumberSQL(dtSoLieu.Rows(j)("Diem_chenh_to_hop")) & "," &
                            dtSoLieu.Rows(j)("To_hop_mon_1") & ",'')"
                                    mclsDM.Execute(strSQL)

                                    ' Writing the count after every insert keeps the stored number
                                    ' equal to the rows already inserted if a later insert fails.
                                    strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & So_thi_sinh_trung_tuyen & " WHERE ID_chi_tieu=" & dv_Nganh(i)("ID_chi_tieu")
                                    mclsDM.Execute(strSQL)
                                Next

                            Catch ex As Exception
                                ' A failure for one major is reported with its code and the loop
                                ' moves on; rows already written for that major stay.
                                Thongbao(dv_Nganh(i)("Ma_nganh").ToString.Trim & ": " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                            End Try

                        End If

                    End If
                Next

                form.Close()
            Catch ex As Exception
                ' Errors outside the per-major handler stop the run here; the deletes, resets and
                ' inserts already made are not undone.
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End Try

            ' This is reached only when the handler above has not caught an error in the
            ' loop.
            Thongbao("Bạn đã xét tuyển theo Điểm chuẩn xong!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            ' Clearing the admission type means the opening check stops a repeat click until a
            ' type is chosen again.
            cmbLoai_Tuyen.SelectedIndex = -1

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the decision dialog modally for the selected year text and round; any exception is
    ''' silently ignored.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles cmdQuyetDinh.Click
        Try
            Dim frm As New frmESS_QuyetDinh(cmbNam_tuyen_sinh.Text, cmbDot_tuyen.SelectedValue)
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the priority-subject setup for the focused major, using the subject combinations
    ''' loaded for its code; does nothing unless Loader is set, and ignores exceptions.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles cmdDiemMonUuTien.Click
        Try
            If Not Loader Then Exit Sub
            ' Without a focused row in the major grid there is no major code to load, so nothing
            ' opens.
            If Not grvNganh_PhuongAn.GetFocusedDataRow Is Nothing Then
                Dim strNganh As String = grvNganh_PhuongAn.GetFocusedDataRow()("Ma_nganh").ToString.Trim
                Dim clsDM As New ESS.Bussines.DanhMuc_Bussines
                Dim dv As DataTable = clsDM.Load_ToHopMon_DiemUuTien_BLL(strNganh)
                Dim frm As New frmESS_TuyenSinh_ThietLapMonUuTien(dv)
                frm.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
