Partial Public Class frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen

    ' The print buttons that had no code. Each prints the rows the grid shows after "Tổng hợp", in
    ' the steps of the handlers in .PrintsTrungTuyen.vb: nothing without a list, a message for an empty one.

    ''' <summary>
    ''' The grid's rows to print, or Nothing when there is nothing to print (no "Tổng hợp" yet, an
    ''' empty list, which is told, or no subject).
    ''' </summary>
    Private Function DanhSach_In() As DataView
        If grvDanhSachThiChon.DataSource Is Nothing Then Return Nothing
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return Nothing
        End If
        If dvMon Is Nothing OrElse dvMon.Count = 0 Then Return Nothing
        Return dgDanhSach
    End Function

    ''' <summary>The same rows in another order, leaving the grid's order as it is.</summary>
    Private Function SapXep(ByVal dgDanhSach As DataView, ByVal Sort As String, Optional ByVal Loc As String = "") As DataView
        Return New DataView(dgDanhSach.ToTable, Loc, Sort, DataViewRowState.CurrentRows)
    End Function

    Private Function TieuDe_TrungTuyen(ByVal dgDanhSach As DataView, ByVal Loai As String) As String
        Return Loai & " " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
    End Function

    Private Function TieuDe_KetQua(ByVal dgDanhSach As DataView) As String
        Return "KẾT QUẢ TUYỂN SINH " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh
    End Function

    Private Const sQuyetDinh As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
    Private Const sSort_Nganh As String = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
    Private Const sSort_TongDiem As String = "Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC,Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem"

    Private Function sCanCu(ByVal dv As DataView) As String
        Return "Ấn định danh sách trên gồm " & dv.Count.ToString & " thí sinh./."
    End Function

    ''' <summary>"In danh sách TT chi tiết": the detailed admitted list, by major and name.</summary>
    Private Sub cmdKQTT_Click(sender As Object, e As EventArgs) Handles cmdKQTT.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim sTieuDe1 As String = TieuDe_TrungTuyen(dgDanhSach, "DANH SÁCH TRÚNG TUYỂN")
        dgDanhSach.Sort = sSort_Nganh
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet(dgDanhSach, dvMon, sTieuDe1, sQuyetDinh, "", sCanCu(dgDanhSach), "", "", ""), False)
    End Sub

    ''' <summary>"In danh sách trúng tuyển" (and its hidden twin): the short admitted list in ranking order.</summary>
    Private Sub cmdPrintDS_TrungTuyen_Click(sender As Object, e As EventArgs) Handles cmdPrintDS_TrungTuyen.Click, cmdPrint_DSTT.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim sTieuDe1 As String = TieuDe_TrungTuyen(dgDanhSach, "DANH SÁCH TRÚNG TUYỂN")
        Dim dv As DataView = SapXep(dgDanhSach, sSort_TongDiem)
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon(dv, dvMon, sTieuDe1, sQuyetDinh, "", sCanCu(dv), "", "", ""), False)
    End Sub

    ''' <summary>"In kết quả trúng tuyển" (hidden): the admitted results, detailed.</summary>
    Private Sub cmdPrint_KQTT_Click(sender As Object, e As EventArgs) Handles cmdPrint_KQTT.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim sTieuDe1 As String = TieuDe_TrungTuyen(dgDanhSach, "KẾT QUẢ TRÚNG TUYỂN")
        dgDanhSach.Sort = sSort_Nganh
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet2(dgDanhSach, dvMon, sTieuDe1, sQuyetDinh, "", sCanCu(dgDanhSach), "", "", ""), False)
    End Sub

    ''' <summary>"In kết quả tuyển sinh": every subject's score with priority and total.</summary>
    Private Sub cmdPrintKQTS_Click(sender As Object, e As EventArgs) Handles cmdPrintKQTS.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim sTieuDe1 As String = TieuDe_KetQua(dgDanhSach)
        dgDanhSach.Sort = sSort_Nganh
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh(dgDanhSach, dvMon, sTieuDe1, TreeView_TuyenSinh1.Tieu_de_chung.ToUpper, "", sCanCu(dgDanhSach), "", "", ""), False)
    End Sub

    ''' <summary>"In kết quả sắp xếp chung": the scores of everyone, highest total first.</summary>
    Private Sub cmdPrint_Sort_chung_Click(sender As Object, e As EventArgs) Handles cmdPrint_Sort_chung.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim dv As DataView = SapXep(dgDanhSach, sSort_TongDiem)
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh1(dv, dvMon, TieuDe_KetQua(dgDanhSach), TreeView_TuyenSinh1.Tieu_de_chung.ToUpper, "", sCanCu(dv), "", "", ""), False)
    End Sub

    ''' <summary>"In kết quả sắp xếp theo ngành": the scores by major, highest total first in each.</summary>
    Private Sub cmdPrint_Sort_nganh_Click(sender As Object, e As EventArgs) Handles cmdPrint_Sort_nganh.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim dv As DataView = SapXep(dgDanhSach, "Sort_ChuyenNganh,Chuyen_nganh," & sSort_TongDiem)
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh1(dv, dvMon, TieuDe_KetQua(dgDanhSach), TreeView_TuyenSinh1.Tieu_de_chung.ToUpper, "", sCanCu(dv), "", "", ""), False)
    End Sub

    ''' <summary>"In kết quả điểm môn &lt;5": the scores of the candidates with a subject (not the foreign language) under 5.</summary>
    Private Sub cmdPrint_DS_Duoi5_Click(sender As Object, e As EventArgs) Handles cmdPrint_DS_Duoi5.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim Loc As String = ""
        For i As Integer = 0 To dvMon.Count - 1
            If dvMon(i)("ID_mon").ToString <> "2" Then
                Loc = Loc & IIf(Loc = "", "", " OR ") & "Mon_thi" & dvMon(i)("ID_mon").ToString & " < 5"
            End If
        Next
        If Loc = "" Then Exit Sub
        Dim dv As DataView = SapXep(dgDanhSach, sSort_Nganh, Loc)
        If dv.Count = 0 Then
            mdlMsg.Thongbao("Không có thí sinh nào có điểm môn dưới 5.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "KẾT QUẢ ĐIỂM MÔN DƯỚI 5 " & TreeView_TuyenSinh1.Ten_he.ToUpper & " NĂM " & TreeView_TuyenSinh1.Nam_tuyen_sinh
        PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh(dv, dvMon, sTieuDe1, TreeView_TuyenSinh1.Tieu_de_chung.ToUpper, "", sCanCu(dv), "", "", ""), False)
    End Sub

    ''' <summary>"In Phiếu báo điểm": one score notice per candidate, in candidate-number order.</summary>
    Private Sub cmdPrint_PhieuBD_Click(sender As Object, e As EventArgs) Handles cmdPrint_PhieuBD.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim dv As DataView = SapXep(dgDanhSach, "So_bao_danh")
        PrintXtraReport(New rptGiayBaoDiemDuThi_TORSATRA_SDH(dv, "PHIẾU BÁO ĐIỂM", "", TreeView_TuyenSinh1.Dia_diem_TS), False)
    End Sub

    ''' <summary>
    ''' "In Sổ điểm tuyển sinh" and its A3 button (both hidden): the score book in candidate-number
    ''' order; "In sổ điểm chỉ có cột tổng điểm" prints the book with the total column only.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click, cmdPrint_SDA3.Click
        Dim dgDanhSach As DataView = DanhSach_In()
        If dgDanhSach Is Nothing Then Exit Sub
        Dim dv As DataView = SapXep(dgDanhSach, "So_bao_danh")
        Dim sTieuDe2 As String = TreeView_TuyenSinh1.Tieu_de_chung.ToUpper
        If chkPrint_TongDiem.Checked Then
            PrintXtraReport(New rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang_Tong(dv, dvMon, "SỔ ĐIỂM TUYỂN SINH", sTieuDe2, "", "", "", "", ""), False)
        Else
            PrintXtraReport(New rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang(dv, dvMon, "SỔ ĐIỂM TUYỂN SINH", sTieuDe2, "", "", "", "", ""), False)
        End If
    End Sub

End Class
