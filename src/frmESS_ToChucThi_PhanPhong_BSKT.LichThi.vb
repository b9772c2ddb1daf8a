' Saves edits made in the exam-room grid straight to the BSKT_DotThi_Phong table and prints the
' exam schedule. When a room cell changes, the handler reads the focused room's ID and issues one
' UPDATE for the edited column, or two for a start time; edits to any other column are not saved
' here. A start-time edit also derives the end time from the credit count of the row focused in
' grvDanhSach, so that grid must have the matching subject focused. Printing loads every room of
' the chosen round and intake, groups them by specialization, and merges one rendered report per
' specialization into a single preview.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports ESSConnect


Partial Public Class frmESS_ToChucThi_PhanPhong_BSKT
    Inherits System.Windows.Forms.Form

    Private Sub grvDanhSachPhong_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles grvDanhSachPhong.CellValueChanged
        Try
            ' The room ID comes from the focused row, so this relies on the edited cell belonging
            ' to the focused row.
            Dim ID_dot_thi_phong As Integer = CInt(grvDanhSachPhong.GetFocusedRowCellValue("ID_dot_thi_phong"))
            If e.Column.FieldName = "Ngay_thi" Then
                ' A cleared cell or any non-date value is saved as NULL rather than raising a
                ' conversion error.
                If IsDate(e.Value) Then
                    Dim str0 As String = "UPDATE BSKT_DotThi_Phong SET Ngay_thi = " & "'" & ConvertDateSQL(CStr(e.Value)) & "'" & "  WHERE ID_dot_thi_phong= " & ID_dot_thi_phong & ""
                    Connect.Execute(str0)
                Else
                    Dim str0 As String = "UPDATE BSKT_DotThi_Phong SET Ngay_thi = NULL" & "  WHERE ID_dot_thi_phong= " & ID_dot_thi_phong & ""
                    Connect.Execute(str0)
                End If
            Else
                If e.Column.FieldName = "Gio_bat_dau_code" Then
                    ' Duration in minutes by credit count; a count outside 1 to 5 leaves it at 0,
                    ' so the end time equals the start time. For example, 3 credits and a start of
                    ' 07:30 give an end of 09:00.
                    Dim Thoi_gian_lam_bai As Integer = 0
                    Select Case CInt(grvDanhSach.GetFocusedRowCellValue("So_tin_chi"))
                        Case 2
                            Thoi_gian_lam_bai = 60
                        Case 3
                            Thoi_gian_lam_bai = 90
                        Case 4
                            Thoi_gian_lam_bai = 120
                        Case 5
                            Thoi_gian_lam_bai = 120
                        Case 1
                            Thoi_gian_lam_bai = 60
                    End Select

                    ' The grid is updated first so the user sees the derived end time; the
                    ' database writes follow.
                    grvDanhSachPhong.SetFocusedRowCellValue("Gio_ket_thuc_code", CDate(e.Value).AddMinutes(Thoi_gian_lam_bai))

                    Dim str As String = "UPDATE BSKT_DotThi_Phong SET Gio_ket_thuc_code = N'{0}'  WHERE ID_dot_thi_phong= {1}"
                    ' Times are stored as six-digit HHmmss text, so 09:00 becomes "090000".
                    Dim strUpdate As String = String.Format(str, CDate(e.Value).AddMinutes(Thoi_gian_lam_bai).ToString("HHmmss"), ID_dot_thi_phong)
                    Connect.Execute(strUpdate)

                    ' The start time is saved after the end time; if saving the end time throws,
                    ' the start time is not written.
                    Dim strUpd As String = "UPDATE BSKT_DotThi_Phong SET Gio_bat_dau_code = N'{0}'  WHERE ID_dot_thi_phong= {1}"
                    Dim upd As String = String.Format(strUpd, CDate(e.Value).ToString("HHmmss"), ID_dot_thi_phong)
                    Connect.Execute(upd)

                Else
                    If e.Column.FieldName = "Gio_ket_thuc_code" Then
                        Dim str As String = "UPDATE BSKT_DotThi_Phong SET Gio_ket_thuc_code = N'{0}'  WHERE ID_dot_thi_phong= {1}"
                        Dim strUpdate As String = String.Format(str, CDate(e.Value).ToString("HHmmss"), ID_dot_thi_phong)
                        Connect.Execute(strUpdate)
                    Else
                        If e.Column.FieldName = "ID_can_bo_coi_thi1" Then
                            Dim str As String = "UPDATE BSKT_DotThi_Phong SET ID_can_bo_coi_thi1 = '{0}'  WHERE ID_dot_thi_phong= {1}"
                            ' Single quotes in the value are doubled so it stays inside the quoted
                            ' SQL literal.
                            Dim strUpdate As String = String.Format(str, Convert.ToString(e.Value).Replace("'", "''"), ID_dot_thi_phong)
                            Connect.Execute(strUpdate)
                        Else
                            If e.Column.FieldName = "ID_can_bo_coi_thi2" Then
                                Dim str As String = "UPDATE BSKT_DotThi_Phong SET ID_can_bo_coi_thi2 = '{0}'  WHERE ID_dot_thi_phong= {1}"
                                Dim strUpdate As String = String.Format(str, Convert.ToString(e.Value).Replace("'", "''"), ID_dot_thi_phong)
                                Connect.Execute(strUpdate)
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Errors are only shown to the user; any UPDATE that already ran stays in effect.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint_InLichThi_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrint_InLichThi.ItemClick
        Try

            ' The exam duration is recomputed from the stored start and end codes. The credit
            ' count falls back to So_hoc_trinh when So_tin_chi is not positive. LEFT JOINs keep
            ' rooms that have no candidates, exam format, room record or proctors. CInt on the
            ' round text throws for non-numeric input, and the Catch below reports it.
            Dim str As String = "SELECT a.Dot_thi, e.Nam_tuyen_sinh, e.Ten_dot, d.ID_chuyen_nganh, d.Chuyen_nganh, " & vbCrLf &
                "f.Ten_mon, IIF(c.So_tin_chi> 0,c.So_tin_chi,f.So_hoc_trinh) So_tin_chi,g.Ten_hinh_thuc AS Hinh_thuc_thi,  " & vbCrLf &
                "DATEDIFF(MINUTE,dbo.ConvertToTimeSpan(Gio_bat_dau_code) , dbo.ConvertToTimeSpan(Gio_ket_thuc_code)) Thoi_gian_lam_bai, " & vbCrLf &
                "a.Ngay_thi, CONCAT(dbo.FormatTimeSpanString(Gio_bat_dau_code),' - ',dbo.FormatTimeSpanString(Gio_ket_thuc_code)) Gio_thi, " & vbCrLf &
                "h.Tong_thi_sinh, i.So_phong, j.Ho_ten AS Ho_ten1,  K.Ho_ten AS Ho_ten2 " & vbCrLf &
                "FROM dbo.BSKT_DotThi_Phong a " & vbCrLf &
                "JOIN dbo.BSKT_DotThi_DuKienMoPhong b ON A.ID_dot_tuyen = B.ID_dot_tuyen And a.ID_mon = b.ID_mon And a.[Group] = b.[Group] " & vbCrLf &
                "JOIN dbo.BSKT_DotThi_Mon c ON A.ID_dot_tuyen = C.ID_dot_tuyen AND a.ID_mon = C.ID_mon AND a.[Group] = C.[Group] " & vbCrLf &
                "JOIN dbo.dmChuyenNganh d ON d.ID_chuyen_nganh = c.ID_chuyen_nganh " & vbCrLf &
                "JOIN dbo.TS_DotTuyenSinh e ON e.ID_dot_tuyen = c.ID_dot_tuyen " & vbCrLf &
                "JOIN dbo.dmMonHoc f ON f.ID_mon = C.ID_mon " & vbCrLf &
                "LEFT JOIN dbo.dmHinhThucThi g On g.ID_hinh_thuc = B.ID_hinh_thuc_thi " & vbCrLf &
                "LEFT JOIN (SELECT COUNT(*) Tong_thi_sinh, ID_dot_thi_phong FROM dbo.BSKT_DotThi_ThiSinh GROUP BY ID_dot_thi_phong) h ON h.ID_dot_thi_phong = A.ID_dot_thi_phong " & vbCrLf &
                "LEFT JOIN dbo.dmPhongHoc i On i.ID_phong = a.ID_phong " & vbCrLf &
                "LEFT JOIN dbo.PLAN_GiaoVien j ON j.ID_cb = a.ID_can_bo_coi_thi1 " & vbCrLf &
                "LEFT JOIN dbo.PLAN_GiaoVien k ON k.ID_cb = a.ID_can_bo_coi_thi2 " & vbCrLf &
                "WHERE a.Dot_thi = " & CInt(cmbDot_thi.Text) & " AND c.ID_dot_tuyen = " & cmbID_dot_tuyen.SelectedValue

            Dim data As DataTable = Connect.SelectTable(str)
            ' Distinct specialization IDs, one per report section.
            Dim dataTemp As DataTable = data.DefaultView.ToTable(True, "ID_chuyen_nganh")
            Dim _rpt As New DevExpress.XtraReports.UI.XtraReport
            For i = 0 To dataTemp.Rows.Count - 1
                ' Filters the loaded rows down to the current specialization, so each sub-report
                ' gets only its own rooms.
                Dim dt As DataTable = SelectToTable(data, "ID_chuyen_nganh=" & dataTemp.Rows(i)("ID_chuyen_nganh"))

                Dim rpt As New ESSReports.rptQUABETRO_LichThiBSKT(dt)
                ' CreateDocument must run before Pages is filled, otherwise there would be nothing
                ' to copy into the combined report.
                rpt.CreateDocument()
                _rpt.Pages.AddRange(rpt.Pages)

            Next
            ' The combined report is shown even when the query returns no rows, giving an empty
            ' preview.
            DevExpress.XtraReports.UI.XtraReportPreviewExtensions.ShowPreview(_rpt)

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
