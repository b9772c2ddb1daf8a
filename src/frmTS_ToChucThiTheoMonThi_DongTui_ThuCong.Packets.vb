Imports ESS.Bussines

''' <summary>
''' The packet handlers the first commit leaves without code: filling a packet with ticked
''' candidates, ticking all, deleting packets, candidates and corrected codes, the major filter
''' and the checking export.
''' </summary>
Partial Public Class frmTS_ToChucThiTheoMonThi_DongTui_ThuCong

    ''' <summary>Shows the candidates of one packet in the packet-candidates list.</summary>
    Private Sub HienThi_TuiThi(ByVal Tui_so As Integer)
        ' A new business object is made for each call, and its result replaces
        ' mdtDanhSachThiSinh_DotThi_DongTui. The checking export uses the same field and the same
        ' grid, so whichever of the two ran last decides what the packet-candidates list holds.
        objDanhSach = New DanhSachThiSinh_Bussines
        ' The query is keyed by year, mID_he, round, subject and packet number, so only the rows
        ' of that one packet come back.
        mdtDanhSachThiSinh_DotThi_DongTui = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_TuiThi_TheoMon(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon, Tui_so)
        Me.grcDanhSachThiChon.DataSource = mdtDanhSachThiSinh_DotThi_DongTui.DefaultView
        ' The count is read from the grid after binding, so it is the number of rows the view
        ' shows. For example, 25 candidates in packet 3 give "... TỔNG SỐ: 25".
        Me.grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH ĐÃ ĐÓNG - TÚI THI - TỔNG SỐ: " & grvDanhSachThiChon.RowCount
    End Sub

    ''' <summary>The packets ticked in the packet list.</summary>
    Private Function TuiChon() As List(Of Integer)
        ' When no packet table is loaded or bound, an empty list is returned rather than Nothing,
        ' so callers only need to test Count.
        Dim lst As New List(Of Integer)
        If mdtDanhSachTuiThi_DotThi Is Nothing OrElse grcDanhSachTuiThi.DataSource Is Nothing Then Return lst
        ' PostEditor commits a tick that is still being edited in the grid. Without it, the last
        ' box the user clicked would not yet be in its row, and that packet would be left out.
        grvDanhSachTuiThi.PostEditor()
        For Each drv As DataRowView In mdtDanhSachTuiThi_DotThi.DefaultView
            ' Only packets that pass the view's filter are walked. An empty "Chon" cell is skipped
            ' before CBool, which would fail on it.
            If drv("Chon").ToString <> "" AndAlso CBool(drv("Chon")) Then lst.Add(CInt(drv("Tui_so")))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Puts the ticked candidates into new packets ("Đóng túi chọn thí sinh"): numbered after the
    ''' last packet (from "Từ túi số" at least), at most "Số bài thi tối đa" each, with codes of the
    ''' prefix following the subject's highest code (from "Số phách từ" at least).
    ''' </summary>
    Private Sub cmdAdd_tui_chon_Click(sender As Object, e As EventArgs) Handles cmdAdd_tui_chon.Click
        Try
            ' Nothing runs until mLoader is True, nor without a subject and a loaded candidate
            ' table.
            If mLoader = False Then Exit Sub
            If cmbID_mon.Text = "" OrElse mdtDanhSachThiSinh_DotThi Is Nothing Then Exit Sub
            ' All three boxes must be numeric before the CInt calls below. txtSo_sinhvien_Max is
            ' passed on as text, but it is checked here as well.
            If Not IsNumeric(txtSo_sinhvien_Max.Text) Or Not IsNumeric(txtSophach_tu.Text) Or Not IsNumeric(txtTu_tui.Text) Then
                Thongbao("Số thí sinh mỗi phòng, Số bài thi tối đa hoặc số phách phải là kiểu số.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            grvDanhSachThi.PostEditor()
            ' The rows the grid shows after its own filters are copied into a separate table, so
            ' the "Chon = True" filter set next never touches the grid's view.
            Dim dt As DataTable = GetFilteredDataView(grcDanhSachThi).ToTable
            dt.DefaultView.RowFilter = "Chon = True"
            If dt.DefaultView.Count = 0 Then
                Thongbao("Bạn hãy chọn thí sinh cần đóng túi.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The start packet becomes the larger of "Từ túi số" and one past the highest existing
            ' packet, in any row order. Existing packets 1–4 with Từ túi 1 give 5; with Từ túi 10
            ' the start stays 10.
            Dim Tu_tui As Integer = CInt(txtTu_tui.Text)
            If mdtDanhSachTuiThi_DotThi IsNot Nothing Then
                For Each dr As DataRow In mdtDanhSachTuiThi_DotThi.Rows
                    If CInt(dr("Tui_so")) >= Tu_tui Then Tu_tui = CInt(dr("Tui_so")) + 1
                Next
            End If
            objDanhSach = New DanhSachThiSinh_Bussines()
            ' The start code is found the same way, but only codes that begin with the prefix and
            ' end in a number count. With prefix "A", the codes "A0012", "A0015" and "B0099", and
            ' Số phách từ 1, the start becomes 16. With an empty prefix, every numeric code
            ' counts.
            Dim So_phach_tu As Integer = CInt(txtSophach_tu.Text)
            For Each dr As DataRow In objDanhSach.Load_DanhSachSoPhach_TheoMon(ID_thi_ts).Rows
                Dim So_phach As String = dr("So_phach").ToString
                If So_phach.StartsWith(txtTien_to.Text) AndAlso IsNumeric(So_phach.Substring(txtTien_to.Text.Length)) Then
                    Dim So As Integer = CInt(So_phach.Substring(txtTien_to.Text.Length))
                    If So >= So_phach_tu Then So_phach_tu = So + 1
                End If
            Next
            ' Only the ticked rows are passed, because DefaultView.ToTable applies the filter.
            ' This handler only works out the start packet and start code;
            ' DongTuiThi_Automatic_ALTELOR builds the packets from them.
            DongTuiThi_Automatic_ALTELOR(mdtDanhSachPhongThi_DotThi, dt.DefaultView.ToTable, ID_thi_ts, txtSo_sinhvien_Max.Text, So_phach_tu, txtTien_to.Text, Tu_tui)
            ' The tick-all box is cleared before the subject's lists are reloaded, so its handler
            ' runs on the table that is about to be replaced.
            chkAll.Checked = False
            ' Calling the subject combo's handler directly, with Nothing arguments, refreshes the
            ' form's lists for the same subject.
            Call cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Đóng túi thi thành công.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        Catch ex As Exception
            ' Any failure, including a number too large for CInt, only shows its message. This
            ' handler does not undo work done before the failure.
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Ticks or clears every candidate the not-in-a-packet list shows.</summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        ' While no candidate table is bound, the handler does nothing.
        If mdtDanhSachThiSinh_DotThi Is Nothing OrElse grcDanhSachThi.DataSource Is Nothing Then Exit Sub
        ' Only rows that pass the major filter set in grvNganhDuThi_SelectionChanged are ticked or
        ' cleared. Ticking all and then packing therefore uses only the majors shown.
        For Each drv As DataRowView In mdtDanhSachThiSinh_DotThi.DefaultView
            drv("Chon") = chkAll.Checked
        Next
    End Sub

    ''' <summary>Ticks or clears every packet.</summary>
    Private Sub chkChonTui_All_CheckedChanged(sender As Object, e As EventArgs) Handles chkChonTui_All.CheckedChanged
        If mdtDanhSachTuiThi_DotThi Is Nothing OrElse grcDanhSachTuiThi.DataSource Is Nothing Then Exit Sub
        ' As with candidates, only the packets the view shows change.
        For Each drv As DataRowView In mdtDanhSachTuiThi_DotThi.DefaultView
            drv("Chon") = chkChonTui_All.Checked
        Next
    End Sub

    ''' <summary>Empties the ticked packets ("Xóa túi chọn"): their candidates lose packet and code.</summary>
    Private Sub cmdDel_tui_Click(sender As Object, e As EventArgs) Handles cmdDel_tui.Click
        Try
            If mLoader = False OrElse cmbID_mon.Text = "" Then Exit Sub
            Dim lst As List(Of Integer) = TuiChon()
            If lst.Count = 0 Then
                Thongbao("Bạn hãy chọn túi thi cần xóa.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Answering No stops before any deletion. The question states how many packets are
            ' affected.
            If Thongbao("Bạn có muốn xóa " & lst.Count & " túi thi đã chọn không ?", MsgBoxStyle.YesNo, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines
            ' There is one delete call per packet number of this subject's exam. A failure partway
            ' leaves the earlier packets deleted and goes straight to the message.
            For Each Tui_so As Integer In lst
                objDanhSach.Delete_TS_ToChucThi_TuiThi(ID_thi_ts, Tui_so)
            Next
            chkChonTui_All.Checked = False
            Call cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            ' The packet-candidates grid is unbound because the packet it showed may no longer
            ' exist.
            Me.grcDanhSachThiChon.DataSource = Nothing
            Thongbao("Xóa túi thi thành công.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Takes the candidates selected in the packet-candidates list out of their packet.</summary>
    Private Sub cmdDelete_TS_Click(sender As Object, e As EventArgs) Handles cmdDelete_TS.Click
        Try
            If mLoader = False OrElse cmbID_mon.Text = "" Then Exit Sub
            Dim rows As New List(Of DataRow)
            If grcDanhSachThiChon.DataSource IsNot Nothing Then
                ' GetSelectedRows returns view handles. Handles that have no data row, such as
                ' group rows, are skipped.
                For Each h As Integer In grvDanhSachThiChon.GetSelectedRows()
                    Dim dr As DataRow = grvDanhSachThiChon.GetDataRow(h)
                    If dr IsNot Nothing Then rows.Add(dr)
                Next
            End If
            If rows.Count = 0 Then
                Thongbao("Bạn hãy chọn thí sinh cần xóa khỏi túi thi.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Thongbao("Bạn có muốn xóa " & rows.Count & " thí sinh đã chọn khỏi túi thi không ?", MsgBoxStyle.YesNo, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            ' The packet number is read from the first selected row before the deletes and the
            ' reload, so that packet can be shown again afterwards.
            Dim Tui_so As Integer = CInt(rows(0)("Tui_so"))
            objDanhSach = New DanhSachThiSinh_Bussines
            For Each dr As DataRow In rows
                ' Each row is identified to the delete call by both its ID_thi_TS and its
                ' ID_thi_TS_chi_tiet.
                objDanhSach.Delete_TS_ToChucThi_GanPhong_SoPhach(dr("ID_thi_TS"), dr("ID_thi_TS_chi_tiet"))
            Next
            Call cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            ' The packet is shown again so the removed candidates drop out of the list.
            HienThi_TuiThi(Tui_so)
            Thongbao("Xóa thí sinh trong túi thi thành công.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Clears the corrected codes of the subject's exam ("Xóa số phách sửa").</summary>
    Private Sub cmdDel_SoPhachSua_Click(sender As Object, e As EventArgs) Handles cmdDel_SoPhachSua.Click
        Try
            ' Nothing runs while ID_thi_ts is 0.
            If mLoader = False OrElse cmbID_mon.Text = "" OrElse ID_thi_ts = 0 Then Exit Sub
            If Thongbao("Bạn có muốn xóa số phách sửa của môn " & cmbID_mon.Text & " không ?", MsgBoxStyle.YesNo, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines
            ' One call covers the whole exam of the subject, not single packets.
            objDanhSach.Delete_TS_ToChucThi_SoPhachSua(ID_thi_ts)
            Call cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Me.grcDanhSachThiChon.DataSource = Nothing
            Thongbao("Xóa số phách sửa thành công.", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Shows only the candidates of the majors selected in the majors list (all when none is selected).</summary>
    Private Sub grvNganhDuThi_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles grvNganhDuThi.SelectionChanged
        If mdtDanhSachThiSinh_DotThi Is Nothing OrElse grcDanhSachThi.DataSource Is Nothing Then Exit Sub
        Dim ids As New List(Of String)
        For Each h As Integer In grvNganhDuThi.GetSelectedRows()
            Dim dr As DataRow = grvNganhDuThi.GetDataRow(h)
            ' Selected majors with an empty or null id are skipped.
            If dr IsNot Nothing AndAlso dr("ID_chuyen_nganh").ToString <> "" Then ids.Add(dr("ID_chuyen_nganh").ToString)
        Next
        ' The ids are joined unquoted. For example, majors 12 and 15 selected give
        ' "ID_chuyen_nganh IN (12,15)". When none is selected, the filter is cleared.
        mdtDanhSachThiSinh_DotThi.DefaultView.RowFilter = If(ids.Count = 0, "", "ID_chuyen_nganh IN (" & String.Join(",", ids) & ")")
        ' The count is read after the filter, so the caption counts only the candidates shown.
        Me.grvDanhSachThi.ViewCaption = "DANH SÁCH THÍ SINH CHƯA ĐÓNG TÚI - TỔNG SỐ: " & grvDanhSachThi.RowCount
    End Sub

    ''' <summary>
    ''' Exports every packed candidate of the subject, by packet and code, to check the packets
    ''' ("Xuất Excel KT").
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            If mLoader = False OrElse cmbID_mon.Text = "" OrElse ID_thi_ts = 0 Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines
            ' The subject's packed candidates from every packet are loaded into the same field
            ' HienThi_TuiThi uses, replacing the single packet shown before.
            mdtDanhSachThiSinh_DotThi_DongTui = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_DaDongTui_TheoMon(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
            If mdtDanhSachThiSinh_DotThi_DongTui.Rows.Count = 0 Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The packet column is added only once, so repeated exports keep one "Túi số" column.
            ' It then stays visible when single packets are shown.
            If grvDanhSachThiChon.Columns.ColumnByFieldName("Tui_so") Is Nothing Then grvDanhSachThiChon.Columns.AddVisible("Tui_so", "Túi số")
            Me.grcDanhSachThiChon.DataSource = mdtDanhSachThiSinh_DotThi_DongTui.DefaultView
            Me.grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH ĐÃ ĐÓNG TÚI - TỔNG SỐ: " & grvDanhSachThiChon.RowCount
            ' The grid is exported as it is shown, so its columns and view decide the sheet.
            ExportToExcel(grcDanhSachThiChon)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
