Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports ESSConnect

''' <summary>
''' The jobs of the packet screen: it lists the generated BSKT exams of the chosen round and exam
''' round, their rooms and the candidates of the ticked rooms; it puts ticked candidates, or a number
''' of unpacked candidates per room, into a packet (Tui_so) with answer-sheet codes (So_phach) running
''' on from the exam's highest; it clears a packet; and it prints a packet's mark sheet by code and
''' its SBD - code table.
''' </summary>
Partial Class frmESS_ToChucThiDongTui_BSKT

    ''' <summary>
    ''' Loader stays False until the load handler has filled the combos, and it drops to False while
    ''' LoadDotTuyen refills the rounds. While it is False, the SelectedIndexChanged handlers exit
    ''' at once, so filling the combos does not fire a query for each intermediate selection.
    ''' </summary>
    Private Loader As Boolean = False

    Private Sub frmESS_ToChucThiDongTui_BSKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' System and year are filled while Loader is still False, so the change events they
            ' raise do nothing. The first exam round is selected if none is chosen, and only then
            ' are the rounds and exams loaded once.
            FillCombo(cmbID_he, Connect.SelectTable("SELECT ID_he, Ten_he FROM dmHe ORDER BY ID_he"))
            FillComboNam(cmbNam_tuyen_sinh)
            If cmbDot_thi.SelectedIndex < 0 AndAlso cmbDot_thi.Items.Count > 0 Then cmbDot_thi.SelectedIndex = 0
            Loader = True
            LoadDotTuyen()
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>The rounds of the chosen system and year.</summary>
    Private Sub LoadDotTuyen()
        If Not Loader Then Exit Sub
        ' Setting Loader to False stops cmbID_dot_tuyen's change event from reloading the exams
        ' while the round combo is being refilled. Finally restores Loader even if the fill
        ' throws, and the exams are then loaded a single time.
        Loader = False
        Try
            FillComboDotTuyen(cmbID_dot_tuyen, cmbID_he, cmbNam_tuyen_sinh)
        Finally
            Loader = True
        End Try
        LoadDanhSachMon()
    End Sub

    ''' <summary>The generated exams (BSKT_ToChucThi) of the round and exam round.</summary>
    Private Sub LoadDanhSachMon()
        If Not Loader Then Exit Sub
        Try
            ' The room and candidate grids are emptied first, so they never keep rows of the
            ' previously shown exam.
            grcDanhSachPhong.DataSource = Nothing
            grcDanhSachChiTiet.DataSource = Nothing
            labelTong_sv.Text = "Tổng số SV: 0"
            ' Without a round, or with a non-numeric exam round, the exam grid is emptied and no
            ' query runs. This check also protects the CInt(cmbDot_thi.Text) below.
            If cmbID_dot_tuyen.SelectedValue Is Nothing OrElse Not IsNumeric(cmbDot_thi.Text) Then
                grcDanhSach.DataSource = Nothing
                Exit Sub
            End If
            ' Chon supplies the tick box, and STT numbers the rows by subject code, then by
            ' ID_thi. Ngay_thi is the earliest date among the exam's rooms, or NULL if the exam
            ' has no rooms.
            grcDanhSach.DataSource = Connect.SelectTable("SELECT CONVERT(BIT,0) AS Chon, ROW_NUMBER() OVER (ORDER BY b.Ky_hieu, a.ID_thi) AS STT, a.ID_thi, b.Ky_hieu, b.Ten_mon, a.Dot_thi, h.Ten_hinh_thuc," &
                " (SELECT MIN(p.Ngay_thi) FROM BSKT_ToChucThi_PhongThi p WHERE p.ID_thi = a.ID_thi) AS Ngay_thi" &
                " FROM BSKT_ToChucThi a JOIN dmMonHoc b ON b.ID_mon = a.ID_mon LEFT JOIN dmHinhThucThi h ON h.ID_hinh_thuc = a.ID_hinh_thuc_thi" &
                " WHERE a.ID_dot_tuyen = @ID_dot_tuyen AND a.Dot_thi = @Dot_thi ORDER BY STT",
                New SqlParameter("@ID_dot_tuyen", CInt(cmbID_dot_tuyen.SelectedValue)), New SqlParameter("@Dot_thi", CInt(cmbDot_thi.Text)))
            ' Called directly so the focused exam's rooms appear right after the list is refilled;
            ' with an empty list the handler stops at its Nothing check.
            grvDanhSach_FocusedRowChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmbID_he_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_he.SelectedIndexChanged, cmbNam_tuyen_sinh.SelectedIndexChanged
        LoadDotTuyen()
    End Sub

    Private Sub cmbID_dot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_dot_tuyen.SelectedIndexChanged, cmbDot_thi.SelectedIndexChanged
        LoadDanhSachMon()
    End Sub

    ''' <summary>The focused exam's rooms with the count placed, and its packets.</summary>
    Private Sub grvDanhSach_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles grvDanhSach.FocusedRowChanged
        Try
            If grvDanhSach.GetFocusedDataRow Is Nothing Then Exit Sub
            ' So_sv_da_chia counts every detail row of the room, whether packed or not.
            grcDanhSachPhong.DataSource = Connect.SelectTable("SELECT CONVERT(BIT,0) AS Chon, p.ID_phong_thi, p.Ten_phong, r.So_phong," &
                " (SELECT COUNT(*) FROM BSKT_ToChucThiChiTiet c WHERE c.ID_phong_thi = p.ID_phong_thi) AS So_sv_da_chia" &
                " FROM BSKT_ToChucThi_PhongThi p LEFT JOIN dmPhongHoc r ON r.ID_phong = p.ID_phong WHERE p.ID_thi = @ID_thi ORDER BY p.ID_phong_thi",
                New SqlParameter("@ID_thi", ID_thi))
            LoadDanhSachThiSinh()
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the focused exam row. Every caller first checks GetFocusedDataRow for Nothing, because
    ''' there is no row to read without one.
    ''' </summary>
    Private ReadOnly Property ID_thi As Integer
        Get
            Return CInt(grvDanhSach.GetFocusedDataRow()("ID_thi"))
        End Get
    End Property

    ''' <summary>The candidates of the ticked rooms, and the packets made so far plus the next number.</summary>
    Private Sub LoadDanhSachThiSinh()
        ' All candidates of the exam are loaded whatever rooms are ticked, and the room filter is
        ' applied in memory. The packet list built below therefore covers the whole exam, not only
        ' the rooms shown.
        Dim dt As DataTable = Connect.SelectTable("SELECT CONVERT(BIT,0) AS Chon, c.ID_thi_sinh, c.ID_phong_thi, h.Ma_ho_so, h.Ho_ten, h.Ngay_sinh, cn.Chuyen_nganh, p.Ten_phong," &
            " c.So_bao_danh, c.So_phach, c.Tui_so, c.Ghi_chu_thi" &
            " FROM BSKT_ToChucThiChiTiet c JOIN BSKT_ToChucThi_PhongThi p ON p.ID_phong_thi = c.ID_phong_thi JOIN TS_HoSoThiSinh h ON h.ID_thi_sinh = c.ID_thi_sinh" &
            " LEFT JOIN BSKT_DotThi_Phong dp ON dp.ID_dot_thi_phong = p.ID_dot_thi_phong" &
            " LEFT JOIN BSKT_DotThi_Mon m ON m.ID_dot_tuyen = dp.ID_dot_tuyen AND m.Dot_thi = dp.Dot_thi AND m.ID_mon = dp.ID_mon AND m.[Group] = dp.[Group]" &
            " LEFT JOIN dmChuyenNganh cn ON cn.ID_chuyen_nganh = m.ID_chuyen_nganh" &
            " WHERE c.ID_thi = @ID_thi ORDER BY p.ID_phong_thi, c.So_bao_danh", New SqlParameter("@ID_thi", ID_thi))
        ' The IDs of the ticked rooms are joined into a list. When no room is ticked, the list is
        ' empty and "0" takes its place so the IN filter stays well formed.
        Dim sPhong As String = GetTableList(GetChonGirdView(grvDanhSachPhong), "ID_phong_thi")
        grcDanhSachChiTiet.DataSource = SelectToTable(dt, "ID_phong_thi IN (" & If(sPhong = "", "0", sPhong) & ")")
        labelTong_sv.Text = "Tổng số SV: " & grvDanhSachChiTiet.RowCount
        Dim Tui_max As Integer = 0
        cmbTui_thi.Items.Clear()
        ' Packet numbers above zero, made distinct and sorted ascending, so the last one read is
        ' the highest. For example, packets 1, 2 and 4 give combo items 1, 2, 4, 5 with text 5;
        ' with no packets the combo holds only 1.
        For Each dr As DataRow In New DataView(dt, "Tui_so > 0", "Tui_so", DataViewRowState.CurrentRows).ToTable(True, "Tui_so").Rows
            cmbTui_thi.Items.Add(dr("Tui_so"))
            Tui_max = dr("Tui_so")
        Next
        cmbTui_thi.Items.Add(Tui_max + 1)
        cmbTui_thi.Text = (Tui_max + 1).ToString
    End Sub

    Private Sub grvDanhSachPhong_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles grvDanhSachPhong.CellValueChanged
        ' Only changes to the tick column re-filter the candidates; edits to other columns do not
        ' query again.
        If e.Column IsNot Nothing AndAlso e.Column.FieldName = "Chon" Then LoadDanhSachThiSinh()
    End Sub

    Private Sub chkChonTatCa_CheckedChanged(sender As Object, e As EventArgs) Handles chkChonTatCaMon.CheckedChanged, chkChonTatCaPhong.CheckedChanged, chkChonTatCaSinhVien.CheckedChanged
        ' The grid is chosen by which check box raised the event; any sender other than the
        ' subject or room box means the candidate grid.
        Dim grv = If(sender Is chkChonTatCaMon, grvDanhSach, If(sender Is chkChonTatCaPhong, grvDanhSachPhong, grvDanhSachChiTiet))
        If grv.DataSource Is Nothing Then Exit Sub
        Dim dv As DataView = grv.DataSource
        ' Every row of the grid's DataView gets the box's state. Ticking all rooms also has to
        ' refresh the candidate list, which is why LoadDanhSachThiSinh follows.
        For i As Integer = 0 To dv.Count - 1
            dv(i)("Chon") = CType(sender, DevExpress.XtraEditors.CheckEdit).Checked
        Next
        If sender Is chkChonTatCaPhong Then LoadDanhSachThiSinh()
    End Sub

    ''' <summary>
    ''' Puts the candidates into packet Tui_so, each with the next answer-sheet code after the exam's
    ''' highest, three digits at least (as DongTuiThi_Automatic_ZENRITIX numbers them).
    ''' </summary>
    Private Sub DongTui(dt As DataTable, Tui_so As Integer)
        ' The maximum code is taken over the whole exam, not the packet, so codes keep rising
        ' across packets; empty or NULL codes are skipped, and the start is 0 if none exist. For
        ' example, a highest code of "047" makes the next ones "048", "049". Format "000" pads to
        ' three digits; from 1000 on, codes have four.
        Dim So_phach As Integer = Connect.ExecuteScalar("SELECT ISNULL(MAX(CONVERT(INT, So_phach)), 0) FROM BSKT_ToChucThiChiTiet WHERE ID_thi = @ID_thi AND ISNULL(So_phach, '') <> ''",
                                                        New SqlParameter("@ID_thi", ID_thi))
        ' One UPDATE per candidate, in dt's row order, so codes follow that order. A candidate who
        ' already has a packet is moved into this one and given a new code.
        For Each dr As DataRow In dt.Rows
            So_phach += 1
            Connect.Execute("UPDATE BSKT_ToChucThiChiTiet SET Tui_so = @Tui_so, So_phach = @So_phach WHERE ID_thi = @ID_thi AND ID_thi_sinh = @ID_thi_sinh",
                            New SqlParameter("@Tui_so", Tui_so), New SqlParameter("@So_phach", So_phach.ToString("000")),
                            New SqlParameter("@ID_thi", ID_thi), New SqlParameter("@ID_thi_sinh", CInt(dr("ID_thi_sinh"))))
        Next
        ' Reloading refreshes the grid and rebuilds the packet combo, so it offers the next free
        ' number.
        LoadDanhSachThiSinh()
        Thongbao("Thành công")
    End Sub

    Private Sub cmdDong_tui_Click(sender As Object, e As EventArgs) Handles cmdDong_tui.Click
        Try
            If grvDanhSach.GetFocusedDataRow Is Nothing Then Exit Sub
            ' Only the ticked rows of the shown candidates are taken. CInt on the combo text
            ' throws for non-numeric text, and the Catch reports it.
            Dim dt As DataTable = GetChonGirdView(grvDanhSachChiTiet)
            If dt.Rows.Count = 0 Then
                Thongbao("Chưa chọn thí sinh nào")
                Exit Sub
            End If
            DongTui(dt, CInt(cmbTui_thi.Text))
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>Asks how many per ticked room (frmESS_ChonPhong_DongTui), then packs that many unpacked candidates of each.</summary>
    Private Sub cmdDongTuiTheoSoLuongPhong_Click(sender As Object, e As EventArgs) Handles cmdDongTuiTheoSoLuongPhong.Click
        Try
            If grvDanhSach.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim dtPhong As DataTable = GetChonGirdView(grvDanhSachPhong)
            If dtPhong.Rows.Count = 0 Then
                Thongbao("Chưa chọn phòng nào")
                Exit Sub
            End If
            Dim frm As New frmESS_ChonPhong_DongTui(dtPhong)
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
            ' The dialog must set Tag to 1 to go on; any other way of closing cancels. So_luong is
            ' then read from each ticked room row.
            If frm.Tag Is Nothing OrElse CInt(frm.Tag) <> 1 Then Exit Sub
            Dim dtThiSinh As DataTable = grcDanhSachChiTiet.DataSource
            ' Clone copies only the schema, so ImportRow can collect the chosen rows without
            ' changing the grid's table.
            Dim dt As DataTable = dtThiSinh.Clone()
            For Each drPhong As DataRow In dtPhong.Rows
                ' A candidate counts as unpacked when Tui_so is NULL or 0, and Take keeps at most
                ' So_luong of them per room. For example, 30 unpacked with So_luong 20 gives 20;
                ' 12 unpacked gives all 12.
                For Each dr As DataRow In dtThiSinh.Select("ID_phong_thi = " & drPhong("ID_phong_thi") & " AND ISNULL(Tui_so, 0) = 0").Take(CInt(drPhong("So_luong")))
                    dt.ImportRow(dr)
                Next
            Next
            ' If no room has unpacked candidates, dt is empty, and DongTui updates nothing but
            ' still reloads and reports success.
            DongTui(dt, CInt(cmbTui_thi.Text))
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmdXoaDongTui_Click(sender As Object, e As EventArgs) Handles cmdXoaDongTui.Click
        Try
            If grvDanhSach.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim Tui_so As Integer = CInt(cmbTui_thi.Text)
            If Thongbao("Xóa túi thi số " & Tui_so & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Xác nhận") <> MsgBoxResult.Yes Then Exit Sub
            ' Clears both packet and code for this packet of this exam only. Codes in other
            ' packets stay, so the next DongTui continues from the highest code that remains.
            Connect.Execute("UPDATE BSKT_ToChucThiChiTiet SET Tui_so = NULL, So_phach = NULL WHERE ID_thi = @ID_thi AND Tui_so = @Tui_so",
                            New SqlParameter("@ID_thi", ID_thi), New SqlParameter("@Tui_so", Tui_so))
            LoadDanhSachThiSinh()
            Thongbao("Thành công")
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>The chosen packet's candidates, by answer-sheet code.</summary>
    Private Function DanhSachTui(ByRef Tui_so As Integer) As DataTable
        ' Tui_so is passed ByRef so the caller gets the packet number for its report title.
        Tui_so = CInt(cmbTui_thi.Text)
        Return Connect.SelectTable("SELECT c.So_bao_danh, c.So_phach, c.Ghi_chu_thi AS Ghi_chu, h.Ho_ten, h.Ngay_sinh, h.CMND FROM BSKT_ToChucThiChiTiet c" &
            " JOIN TS_HoSoThiSinh h ON h.ID_thi_sinh = c.ID_thi_sinh WHERE c.ID_thi = @ID_thi AND c.Tui_so = @Tui_so ORDER BY c.So_phach",
            New SqlParameter("@ID_thi", ID_thi), New SqlParameter("@Tui_so", Tui_so))
    End Function

    ''' <summary>The mark sheet by code: the packet's codes in two halves, left and right.</summary>
    Private Sub cmdPrint_PhieuChamThi_SoPhach_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrint_PhieuChamThi_SoPhach.ItemClick
        Try
            If grvDanhSach.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim Tui_so As Integer
            Dim dt As DataTable = DanhSachTui(Tui_so)
            Dim dtIn As New DataTable
            For Each col As String In {"P11", "P12", "P13", "P14", "P16", "P21", "P22", "P23", "P24", "P26"}
                dtIn.Columns.Add(col)
            Next
            ' Nua is half the rows rounded up. With 7 rows, Nua is 4: rows 0–3 go left numbered
            ' 1–4, rows 4–6 go right numbered 5–7, and the fourth right cell stays blank. With no
            ' rows, the sheet is empty.
            Dim Nua As Integer = (dt.Rows.Count + 1) \ 2
            For i As Integer = 0 To Nua - 1
                ' Rows.Add fills P11 and P12 positionally; the P13 to P26 columns other than P21
                ' and P22 are left empty.
                Dim dr As DataRow = dtIn.Rows.Add(i + 1, dt.Rows(i)("So_phach"))
                If i + Nua < dt.Rows.Count Then
                    dr("P21") = i + Nua + 1
                    dr("P22") = dt.Rows(i + Nua)("So_phach")
                End If
            Next
            Dim rpt As New rpt_TORSATRA_ToChucThi_BangDiem_Phach_A3Ngang(dtIn.DefaultView, "BIÊN BẢN CHẤM THI MÔN " & grvDanhSach.GetFocusedDataRow()("Ten_mon").ToString.ToUpper, "Túi số: " & Tui_so)
            DevExpress.XtraReports.UI.XtraReportPreviewExtensions.ShowPreview(rpt)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>The packet's SBD beside each answer-sheet code.</summary>
    Private Sub cmdPrint_BangDoiChieuSBD_Phach_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrint_BangDoiChieuSBD_Phach.ItemClick
        Try
            If grvDanhSach.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim Tui_so As Integer
            Dim dt As DataTable = DanhSachTui(Tui_so)
            dt.Columns.Add("Ho_dem")
            dt.Columns.Add("Ten")
            ' Diem_quy_doi is added empty, with no value set here.
            dt.Columns.Add("Diem_quy_doi", GetType(Decimal))
            For Each dr As DataRow In dt.Rows
                Dim sHo_ten As String = dr("Ho_ten").ToString.Trim
                ' The name is split at its last space, so "A B C" gives Ho_dem "A B" and Ten "C".
                ' A one-word name gives an empty Ho_dem, and Ten is the whole name, since
                ' LastIndexOf returns -1.
                dr("Ho_dem") = sHo_ten.Substring(0, Math.Max(sHo_ten.LastIndexOf(" "), 0))
                dr("Ten") = sHo_ten.Substring(sHo_ten.LastIndexOf(" ") + 1)
            Next
            Dim rpt As New rpt_PRITERA_MARK_ToChucThi_KetQuaDiemTuyenSinh_TongHop(dt.DefaultView, Nothing, "BẢNG ĐỐI CHIẾU SBD - PHÁCH", , , "Danh sách gồm " & dt.Rows.Count & " thí sinh.",
                                                                                  grvDanhSach.GetFocusedDataRow()("Ten_mon") & " - đợt thi " & grvDanhSach.GetFocusedDataRow()("Dot_thi") & " - túi số " & Tui_so)
            DevExpress.XtraReports.UI.XtraReportPreviewExtensions.ShowPreview(rpt)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
End Class
