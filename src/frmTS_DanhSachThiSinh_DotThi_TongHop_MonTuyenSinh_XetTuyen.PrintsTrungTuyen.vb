' Prints admission-result lists for the candidates shown in grvDanhSachThiChon, with one click
' handler per report layout. Each handler reads the grid's DataView and stops if it is missing or
' empty. It then builds heading strings from TreeView_TuyenSinh1 and the first row's Chuyen_nganh,
' plus a closing line that carries the row count. Only when the shared dvMon view has rows does it
' re-sort the grid's view and pass it, with dvMon, to a report class that PrintXtraReport outputs.
' The handlers differ only in the report class they construct, except the last, which builds its
' headings differently.
Partial Public Class frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Subject view shared by every print handler. Nothing in these handlers assigns it, so it must
    ''' be filled before any print button is clicked, or reading its Count fails. When it holds no
    ''' rows, each handler builds its headings and then ends without printing.
    ''' </summary>
    Dim dvMon As DataView

    ''' <summary>
    ''' Prints the list through the RutGon report class. The guard, heading and sort steps here are
    ''' the pattern that the other handlers repeat.
    ''' </summary>
    Private Sub cmdKQTT_CT_Click(sender As Object, e As EventArgs) Handles cmdKQTT_CT.Click
        ' A grid with no bound data has nothing to print, so the handler leaves silently, without
        ' a message.
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        ' The implicit conversion expects the grid to be bound to a DataView; any other source
        ' type raises an InvalidCastException here. This is the grid's own view object, so the
        ' Sort set below also reorders the rows on screen.
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        ' An empty view has no rows to list, and the first-row lookup in the title would fail. The
        ' user gets an information message instead.
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' The specialty in the title comes from whichever row is first in the view's current
        ' order, before the sort below is applied. It only represents the whole list when every
        ' row has the same Chuyen_nganh. The span is the admission year, then that year plus 2;
        ' the addition runs before concatenation, so a year N yields "N-" followed by the value of
        ' N+2.
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        ' The second heading is fixed text that does not depend on the selected rows or the tree
        ' selection.
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        ' The closing sentence states the number of rows in the view; with 35 rows it reads "...
        ' gồm 35 thí sinh./.".
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        ' When dvMon is empty, the click ends here with no report and no message, even though the
        ' headings were already built.
        If dvMon.Count > 0 Then
            ' Rows group by Sort_ChuyenNganh and then Chuyen_nganh, and within a group are ordered
            ' by Ten before Ho_dem, then So_bao_danh. Tong_diem and the two flag columns, all
            ' descending, only decide order between rows that match on every earlier key. The sort
            ' stays on the grid's view after printing.
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            ' The report receives the sorted view, the subject view, the three headings and the
            ' closing line; the last three arguments are passed as empty strings.
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmdKQTT_CT_Click, but the output goes through the ChiTiet_CKI report class.
    ''' </summary>
    Private Sub cmdKQTT2_Click(sender As Object, e As EventArgs) Handles cmdKQTT2.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        ' Checked after the count message, so an empty subject view never produces the "choose"
        ' prompt, only a silent return.
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet_CKI(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints with the ChiTiet2 layout. Guards, headings and sort order match the other list
    ''' handlers, so a change to the title or sort has to be made in each of them to keep the
    ''' printouts consistent.
    ''' </summary>
    Private Sub cmdPrint_KQTT3_Click(sender As Object, e As EventArgs) Handles cmdPrint_KQTT3.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet2(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the ChiTiet report class, using the same inputs as the other detailed
    ''' layouts.
    ''' </summary>
    Private Sub cmdPrint_KQTT_ChiTiet_Click(sender As Object, e As EventArgs) Handles cmdPrint_KQTT_ChiTiet.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' dgDanhSach(0) returns a DataRowView. Calling ToString on a DBNull column value gives an
        ' empty string, so a missing specialty leaves two adjacent spaces in the title rather than
        ' failing.
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the RutGon1 report class.
    ''' </summary>
    Private Sub cmdKQTT_CTRG_Click(sender As Object, e As EventArgs) Handles cmdKQTT_CTRG.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' ToUpper uses the current culture's casing rules, which decides how Vietnamese letters
        ' with diacritics in Ten_he and Chuyen_nganh are capitalised.
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon1(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the RutGon2 report class.
    ''' </summary>
    Private Sub cmdKQTT_CTRG1_Click(sender As Object, e As EventArgs) Handles cmdKQTT_CTRG1.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        ' The count is captured as text here, so the closing line reflects the rows present at the
        ' moment of the click.
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon2(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the RutGon_CKI report class.
    ''' </summary>
    Private Sub cmdPrint_KQTT_RGCK1_Click(sender As Object, e As EventArgs) Handles cmdPrint_KQTT_RGCK1.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon_CKI(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the ChiTiet_CKII report class.
    ''' </summary>
    Private Sub cmdKQTT2_CK2_Click(sender As Object, e As EventArgs) Handles cmdKQTT2_CK2.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet_CKII(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the RutGon_CKII report class.
    ''' </summary>
    Private Sub cmdPrint_KQTT_RGCK2_Click(sender As Object, e As EventArgs) Handles cmdPrint_KQTT_RGCK2.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon_CKII(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints through the RutGon_0CongDiem report class; its inputs and row order are the same as
    ''' the other RutGon layouts.
    ''' </summary>
    Private Sub cmdKQTT_CT_KCD_Click(sender As Object, e As EventArgs) Handles cmdKQTT_CT_KCD.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim sTieuDe1 As String = "DANH SÁCH TRÚNG TUYỂN " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh.ToString & "-" & (TreeView_TuyenSinh1.Nam_tuyen_sinh + 2)
        Dim sTieuDe2 As String = "(Kèm theo Quyết định số: ......../QĐ-ĐHYTCC ngày ....... tháng ....... năm 2020 của Hiệu trưởng Học viện Bình Minh)"
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_RutGon_0CongDiem(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

    ''' <summary>
    ''' Prints a score-result list through KetQuaDiemTuyenSinh_RutGon. The guards, closing line and
    ''' sort follow the other handlers, but the headings differ.
    ''' </summary>
    Private Sub cmdPrintKQTS_RG_Click(sender As Object, e As EventArgs) Handles cmdPrintKQTS_RG.Click
        If grvDanhSachThiChon.DataSource Is Nothing Then Exit Sub
        Dim dgDanhSach As DataView = grvDanhSachThiChon.DataSource
        If dgDanhSach.Count = 0 Then
            mdlMsg.Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' Unlike the other handlers, the title ends with only the admission year, with no "+2"
        ' span, and opens with a different phrase.
        Dim sTieuDe1 As String = "KẾT QUẢ TUYỂN SINH " & TreeView_TuyenSinh1.Ten_he.ToUpper & " " & dgDanhSach(0)("Chuyen_nganh").ToString.ToUpper & " NIÊN KHÓA " & TreeView_TuyenSinh1.Nam_tuyen_sinh
        ' The second heading is the upper-cased Tieu_de_chung of TreeView_TuyenSinh1, in place of
        ' the fixed line used by the other handlers, so it changes with the tree selection.
        Dim sTieuDe2 As String = TreeView_TuyenSinh1.Tieu_de_chung.ToUpper
        Dim sTieuDe3 As String = ""
        Dim sCanCu As String = "Ấn định danh sách trên gồm " & dgDanhSach.Count.ToString & " thí sinh./."
        If dvMon.Count > 0 Then
            dgDanhSach.Sort = "Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem,So_bao_danh,Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC"
            ' The report is built from the same argument list as the admission lists; only the
            ' class and the two first headings differ.
            Dim Rpt = New rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh_RutGon(dgDanhSach, dvMon, sTieuDe1, sTieuDe2, sTieuDe3, sCanCu, "", "", "")
            PrintXtraReport(Rpt, False)
        End If
    End Sub

End Class
