''' <summary>
''' The main window: its menu opens every screen of the admissions module by creating the real
''' form. Each entry's caption is the screen's own title.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuMain As New MenuStrip
    Friend mnuXetTuyen As New ToolStripMenuItem("Xét tuyển")
    Friend mnuThi As New ToolStripMenuItem("Tổ chức thi")
    Friend mnuBSKT As New ToolStripMenuItem("Bổ sung kiến thức")
    Friend mnuHoSo As New ToolStripMenuItem("Đợt tuyển và hồ sơ")
    Friend lblUser As New ToolStripStatusLabel
    Friend stsMain As New StatusStrip

    Public Sub New()
        Text = "Tuyển sinh"
        Size = New Size(1100, 700)
        WindowState = FormWindowState.Maximized
        ' Screens open as separate top-level windows, not as MDI children.
        IsMdiContainer = False
        ' The top-level menus appear in this order; the field order above does not decide it.
        mnuMain.Items.AddRange(New ToolStripItem() {mnuHoSo, mnuXetTuyen, mnuThi, mnuBSKT})
        stsMain.Items.Add(lblUser)
        Controls.Add(stsMain)
        Controls.Add(mnuMain)
        MainMenuStrip = mnuMain
        ' gobjUser must already be set when the main window is constructed, or this line throws.
        lblUser.Text = gobjUser.FullName & " (" & gobjUser.UserName & ")"
        AddScreens()
    End Sub

    ''' <summary>Adds a menu entry that opens a screen.</summary>
    Friend Function AddScreen(ByVal parent As ToolStripMenuItem, ByVal caption As String, ByVal open As Action) As ToolStripMenuItem
        Dim item As New ToolStripMenuItem(caption)
        ' The handler runs open() and then calls AlignRightToLeftToolStrips on every form still
        ' open except this one. A screen opened with Show is still open at that point; a dialog
        ' shown inside Using has already been closed and disposed by the time open() returns.
        AddHandler item.Click, Sub(sender, e)
                                   Try
                                       open()
                                       For Each frm As Form In Application.OpenForms
                                           If frm IsNot Me Then AlignRightToLeftToolStrips(frm)
                                       Next
                                   Catch ex As Exception
                                       Thongbao(ex.Message, MsgBoxStyle.Critical)
                                   End Try
                               End Sub
        parent.DropDownItems.Add(item)
        ' AddScreens discards the returned item.
        Return item
    End Function

    ''' <summary>Asks for a number in the plainest way, for the dialogs that need one as input.</summary>
    Friend Shared AskNumber As Func(Of String, Integer) =
        Function(prompt As String) CInt(Val(InputBox(prompt, "Tuyển sinh")))

    ''' <summary>
    ''' Entries appear in each menu in call order, so the Xét tuyển entries are interleaved with the
    ''' other menus' entries across this list.
    ''' </summary>
    Private Sub AddScreens()
        ' Call is needed to invoke Show directly on a New expression used as a statement; nothing
        ' keeps a reference to the form.
        AddScreen(mnuXetTuyen, "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH (theo chỉ tiêu)", Sub() Call New frmESS_PhuongAn_XetTuyenSinh().Show())
        AddScreen(mnuXetTuyen, "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH (theo điểm chuẩn)", Sub() Call New frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan().Show())
        AddScreen(mnuXetTuyen, "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH", Sub() Call New frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa().Show())
        AddScreen(mnuHoSo, "ĐỢT TUYỂN SINH (thêm đợt mới)", Sub()
                                                                Using frm As New frmTS_DotTuyenSinh(0)
                                                                    frm.ShowDialog()
                                                                End Using
                                                            End Sub)
        AddScreen(mnuHoSo, "ĐỢT TUYỂN SINH (sửa đợt theo mã đợt)", Sub()
                                                                       ' AskNumber runs before the form is constructed. Val
                                                                       ' reads only the leading number, so "12abc" gives
                                                                       ' 12, while a cancelled or non-numeric box gives 0,
                                                                       ' the same argument the add entry above passes.
                                                                       Using frm As New frmTS_DotTuyenSinh(AskNumber("Mã đợt tuyển (ID_dot_tuyen):"))
                                                                           frm.ShowDialog()
                                                                       End Using
                                                                   End Sub)
        AddScreen(mnuHoSo, "CẬP NHẬT HỒ SƠ THÍ SINH", Sub()
                                                          ' InputBox returns "" when cancelled; whatever the
                                                          ' lookup returns as Nothing leads to the message
                                                          ' below, not to the form.
                                                          Dim dr As DataRow = HoSoThiSinh_TheoMa(InputBox("Mã hồ sơ thí sinh:", "Tuyển sinh"))
                                                          If dr Is Nothing Then
                                                              Thongbao("Không có hồ sơ thí sinh có mã này.")
                                                          Else
                                                              Using frm As New frmTS_HoSoTuyenSinh(dr)
                                                                  frm.ShowDialog()
                                                              End Using
                                                          End If
                                                      End Sub)
        AddScreen(mnuXetTuyen, "XÉT DUYỆT PHƯƠNG ÁN TUYỂN SINH (ngành theo hình thức xét tuyển)", Sub() Call New frmESS_XetTuyenSinh_ThietLapNganh().Show())
        AddScreen(mnuXetTuyen, "XÁC ĐỊNH NGÀNH KHÁC CHO THÍ SINH", Sub()
                                                                       Using frm As New frmESS_DanhSachNganhTuyenSinhKhac_ThietLap()
                                                                           ' The round number is asked for first and passed to
                                                                           ' the dialog's own ShowDialog overload.
                                                                           frm.ShowDialog(AskNumber("Mã đợt tuyển (ID_dot_tuyen):"))
                                                                       End Using
                                                                   End Sub)
        AddScreen(mnuXetTuyen, "CHỌN NGÀNH", Sub()
                                                 Using frm As New frmESS_ChonChuyenNganh()
                                                     frm.ShowDialog()
                                                     ' A non-Nothing Tag is taken as the sign that a
                                                     ' choice was confirmed; ID_chuyen_nganhs is read
                                                     ' after the dialog closes but before Using disposes
                                                     ' the form.
                                                     If frm.Tag IsNot Nothing Then Thongbao("Ngành đã chọn (ID_chuyen_nganh): " & frm.ID_chuyen_nganhs)
                                                 End Using
                                             End Sub)
        AddScreen(mnuXetTuyen, "THIẾT LẬP TỶ LỆ", Sub()
                                                      Using frm As New frmESS_ThietLapTyLe()
                                                          ' The three prompts run left to right, in argument
                                                          ' order, all before the dialog opens; each cancelled
                                                          ' prompt passes 0.
                                                          frm.ShowDialog(AskNumber("Phần trăm điểm chuyên cần:"), AskNumber("Phần trăm điểm kiểm tra:"), AskNumber("Phần trăm điểm thành phần:"))
                                                          If frm.Tag IsNot Nothing Then Thongbao("Chuyên cần " & frm.Phan_tram_diem_cc & "%, kiểm tra " & frm.Phan_tram_diem_kt & "%, thành phần " & frm.Phan_tram_tp & "%")
                                                      End Using
                                                  End Sub)
        AddScreen(mnuXetTuyen, "XÉT TUYỂN SINH", Sub() Call New frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen().Show())
        AddScreen(mnuBSKT, "KẾ HOẠCH CHI TIẾT MÔN THEO ĐỢT TS", Sub()
                                                                     ' The global is assigned before the form is
                                                                     ' constructed, so it already holds 160156 during the
                                                                     ' form's construction and Load.
                                                                     gFunctionID = 160156
                                                                     Call New frmKeHoachMonChiTietList_New().Show()
                                                                 End Sub)
        AddScreen(mnuBSKT, "TỔ CHỨC THI BỔ SUNG KIẾN THỨC - CHIA PHÒNG", Sub() Call New frmESS_ToChucThi_PhanPhong_BSKT().Show())
        AddScreen(mnuBSKT, "TỔ CHỨC THI BỔ SUNG KIẾN THỨC - ĐÓNG TÚI", Sub() Call New frmESS_ToChucThiDongTui_BSKT().Show())
        AddScreen(mnuBSKT, "GÁN MÔN HỌC BỔ SUNG KIẾN THỨC CHO THÍ SINH", Sub() Call New frmESS_GanMonHocThiSinh_BSKT().Show())
        ' These two screens are opened through their own shared MoTuMenu method, not by creating
        ' the form here.
        AddScreen(mnuBSKT, "CHỌN THÍ SINH THUỘC HỌC MÔN HỌC BỔ SUNG KIẾN THỨC", Sub() frmESS_ChonSinhVienThuocMonBSKT.MoTuMenu())
        AddScreen(mnuBSKT, "CHỌN SINH VIÊN LỚP BỔ SUNG KIẾN THỨC CHO KỲ THI", Sub() frmESS_ToChucThi_BSKT_ThemSinhVien.MoTuMenu())
        AddScreen(mnuBSKT, "MỞ LỚP VÀ PHÂN PHÒNG", Sub() Call New frmMoLopVaPhanPhong().Show())
        AddScreen(mnuBSKT, "THỜI KHÓA BIỂU BỔ SUNG KIẾN THỨC", Sub() Call New frmXepThoiKhoaBieu().Show())
        AddScreen(mnuThi, "DANH SÁCH THÍ SINH THEO NHÓM THI (điểm thi)", Sub() Call New frmTS_DanhSachThiSinh_DotThi_TongHop().Show())
        AddScreen(mnuThi, "TỔ CHỨC THI MÔN THI", Sub() Call New frmTS_ToChucThiTheoMonThi().Show())
        AddScreen(mnuThi, "TỔ CHỨC THI MÔN THI - ĐÓNG TÚI", Sub() Call New frmTS_ToChucThiTheoMonThi_DongTui_ThuCong().Show())
    End Sub

End Class
