Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports ESS.Bussines

' The tests drive the screen through its controls (Friend fields).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("AdmissionTuyenSinh.Tests")>

' The handlers of the class-opening screen (the first commit holds its layout and fields only):
' choose a year and round, load the round's courses with their BSKT classes, add, delete, cancel
' and copy classes, edit and save them, drag teachers and rooms onto them, export, zoom, log.
Partial Public Class frmMoLopVaPhanPhong

    ''' <summary>Function number this screen's log entries carry; "Tra log" shows the entries of it.</summary>
    Friend Const ChucNang As Integer = 160157

#Region "Open: year and round"
    ''' <summary>
    ''' BSKT must be created first, because FillDotTuyen and the teacher and room loads all go
    ''' through it. Any exception stops the remaining steps and is shown as a message.
    ''' </summary>
    Private Sub frmMoLopVaPhanPhong_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            BSKT = New Scheduling_TC_Bussines
            ' While mLoader is False, cmbNam_SelectedIndexChanged ignores the events raised by
            ' filling the year combo; the rounds are then loaded once, explicitly.
            mLoader = False
            FillComboNam(cmbNam)
            mLoader = True
            FillDotTuyen()

            dtGiaoVienMain = BSKT.LoadGiaoVien()
            dtPhongHoc = BSKT.LoadPhongHoc()
            grcGiaoVien.DataSource = dtGiaoVienMain
            grcPhongHoc.DataSource = dtPhongHoc
            ' Teachers and rooms are read once per screen opening; FocusedRowChanged later filters
            ' a copy of dtGiaoVienMain without reading it again.
            grvGiaoVien.ExpandAllGroups()
            grvPhongHoc.ExpandAllGroups()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>The round combo follows the year: it lists the rounds of the chosen admission year.</summary>
    Private Sub cmbNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNam.SelectedIndexChanged
        If mLoader Then FillDotTuyen()
    End Sub

    Private Sub FillDotTuyen()
        Dim Nam As Integer = 0
        ' SelectedValue is tried first and the displayed text second; when neither is numeric, the
        ' rounds of year 0 are requested.
        If IsNumeric(cmbNam.SelectedValue) Then
            Nam = CInt(cmbNam.SelectedValue)
        ElseIf IsNumeric(cmbNam.Text) Then
            Nam = CInt(cmbNam.Text)
        End If
        mdtDot = BSKT.LoadDotTuyen(Nam)
        FillCombo(cmbID_dot_tuyen, mdtDot)
    End Sub

    ''' <summary>
    ''' 0 means no round is selected; btnReload_Click refuses to load in that case.
    ''' </summary>
    Private Function ID_dot_tuyen() As Integer
        If IsNumeric(cmbID_dot_tuyen.SelectedValue) Then Return CInt(cmbID_dot_tuyen.SelectedValue)
        Return 0
    End Function
#End Region

#Region "Load, save, export, zoom, close"
    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        If ID_dot_tuyen() = 0 Then
            Thongbao("Vui lòng chọn đợt tuyển sinh", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Try
            LoadData()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Reads the round's courses with their classes and binds them; keeps the focus on the class given.</summary>
    Private Sub LoadData(Optional ID_lop_bskt As Integer = 0)
        ' LoadLopBSKT takes no argument, so the round has to be set on BSKT first.
        BSKT.ID_dot_tuyen = ID_dot_tuyen()
        dtSouce = BSKT.LoadLopBSKT()
        ' The tick column exists only on the client and is added to each new table. DefaultValue
        ' covers only rows added later, so the loop sets the rows already read, and AcceptChanges
        ' returns them to Unchanged so that only the user's later edits leave rows Modified.
        dtSouce.Columns.Add("Chon", GetType(Boolean)).DefaultValue = False
        For Each r As DataRow In dtSouce.Rows
            r("Chon") = False
        Next
        dtSouce.AcceptChanges()
        grcDanhSach.DataSource = dtSouce
        grcDanhSach.MainView = bgrvDanhSach
        ' The row with the given class ID is found by a linear search over the view's row handles.
        ' With no match, or with 0, the grid keeps its default focus. For example, after ThemLop
        ' returns 57, the row whose ID_lop_bskt is 57 gets the focus.
        If ID_lop_bskt > 0 Then
            For i As Integer = 0 To bgrvDanhSach.RowCount - 1
                Dim v = bgrvDanhSach.GetRowCellValue(i, "ID_lop_bskt")
                If IsNumeric(v) AndAlso CInt(v) = ID_lop_bskt Then
                    bgrvDanhSach.FocusedRowHandle = i
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If dtSouce Is Nothing Then Exit Sub
        Try
            ' PostEditor and UpdateCurrentRow push a value still open in a cell editor into its
            ' DataRow; without them, the cell being typed in would not be part of the save.
            bgrvDanhSach.PostEditor()
            bgrvDanhSach.UpdateCurrentRow()
            ' So_dong is whatever count SaveChanges returns; it is written only to the log.
            Dim So_dong As Integer = BSKT.SaveChanges(dtSouce)
            SaveLog(ChucNang, LoaiSuKien.Sua, gobjUser.UserName & " lưu " & So_dong & " lớp bskt đợt " & cmbID_dot_tuyen.Text)
            Thongbao("Lưu thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' FocusedLop is read before the reload replaces dtSouce, so the focus returns to the
            ' same class.
            LoadData(FocusedLop())
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnXuatExcel_Click(sender As Object, e As EventArgs) Handles btnXuatExcel.Click
        Try
            ExportToExcel(grcDanhSach)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Width of the teacher and room panel while the class grid is enlarged (0: not enlarged).</summary>
    Private mViTriChia As Integer = 0

    ''' <summary>"Phóng to": the class grid takes the whole width (the teacher and room panel closes).</summary>
    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ' Already enlarged: returning here keeps the saved width from being overwritten with 0.
        If SplitContainerControl2.SplitterPosition = 0 Then Exit Sub
        mViTriChia = SplitContainerControl2.SplitterPosition
        SplitContainerControl2.SplitterPosition = 0
    End Sub

    ''' <summary>"Thu nhỏ": the teacher and room panel opens again beside the class grid.</summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Nothing has been saved, so the splitter is left as it is; the reset below makes a second
        ' click a no-op as well.
        If mViTriChia = 0 Then Exit Sub
        SplitContainerControl2.SplitterPosition = mViTriChia
        mViTriChia = 0
    End Sub

    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub mnTraLog_Click(sender As Object, e As EventArgs) Handles mnTraLog.Click
        Dim frm As New frmESS_TraLog(ChucNang)
        frm.Show()
    End Sub
#End Region

#Region "Class commands"
    ''' <summary>ID of the class on the focused row, 0 when the row is a course with no class.</summary>
    Private Function FocusedLop() As Integer
        ' A course row with no class has DBNull in ID_lop_bskt, which IsNumeric rejects, so the
        ' result is 0 as for no focused row.
        Dim dr As DataRow = bgrvDanhSach.GetFocusedDataRow()
        If dr Is Nothing OrElse Not IsNumeric(dr("ID_lop_bskt")) Then Return 0
        Return CInt(dr("ID_lop_bskt"))
    End Function

    ''' <summary>Classes ticked in the "Chọn" column.</summary>
    Private Function TickedLops() As List(Of DataRow)
        Dim ds As New List(Of DataRow)
        If dtSouce Is Nothing Then Return ds
        ' Commits a tick still being edited, so the box just clicked is counted.
        bgrvDanhSach.PostEditor()
        bgrvDanhSach.UpdateCurrentRow()
        For Each r As DataRow In dtSouce.Rows
            ' Deleted rows are skipped because reading their fields throws; a course row with no
            ' class is skipped even when it is ticked, and so is a DBNull tick.
            If r.RowState <> DataRowState.Deleted AndAlso IsNumeric(r("ID_lop_bskt")) AndAlso r("Chon") IsNot DBNull.Value AndAlso CBool(r("Chon")) Then ds.Add(r)
        Next
        Return ds
    End Function

    Private Sub mnThemLop_Click(sender As Object, e As EventArgs) Handles mnThemLop.Click
        ' Any focused row works, with or without a class, because only its ID_mon_bskt is used.
        Dim dr As DataRow = bgrvDanhSach.GetFocusedDataRow()
        If dr Is Nothing Then
            Thongbao("Bạn hãy chọn môn học cần thêm lớp", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Try
            Dim ID_lop_moi As Integer = BSKT.ThemLop(CInt(dr("ID_mon_bskt")))
            SaveLog(ChucNang, LoaiSuKien.Them, gobjUser.UserName & " thêm lớp bskt môn " & dr("Ten_mon").ToString() & " - ID " & ID_lop_moi)
            ' The reload focuses the new class.
            LoadData(ID_lop_moi)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' The context-menu entry and the bar button share one path, and the Delete key reaches it
    ''' through bgrvDanhSach_KeyDown.
    ''' </summary>
    Private Sub mnXoaLop_Click(sender As Object, e As EventArgs) Handles mnXoaLop.Click, btnXoaLopTinChi.ItemClick
        XoaLopDangTro()
    End Sub

    ''' <summary>Deletes the class on the focused row, with its sessions, after the question.</summary>
    Private Sub XoaLopDangTro()
        Dim ID_lop_bskt As Integer = FocusedLop()
        If ID_lop_bskt = 0 Then
            Thongbao("Bạn hãy chọn lớp cần xóa", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' FocusedLop returned a non-zero ID, so the focused row exists here.
        Dim Ten_lop As String = bgrvDanhSach.GetFocusedDataRow()("Ten_lop_bskt").ToString()
        ' Any answer other than Yes cancels.
        If Thongbao("Bạn có chắc chắn muốn xóa lớp " & Ten_lop & " không?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) <> MsgBoxResult.Yes Then Exit Sub
        Try
            BSKT.XoaLop(ID_lop_bskt)
            SaveLog(ChucNang, LoaiSuKien.Xoa, gobjUser.UserName & " xóa lớp bskt " & Ten_lop & " - ID " & ID_lop_bskt)
            LoadData()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnXoaNhieuLop_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnXoaNhieuLop.ItemClick
        ' The delegate is bound to the BSKT instance that exists at the moment of the click.
        LopDaTich("xóa", LoaiSuKien.Xoa, AddressOf BSKT.XoaLop)
    End Sub

    Private Sub btnHuyLopTinChi_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHuyLopTinChi.ItemClick
        LopDaTich("hủy", LoaiSuKien.Sua, AddressOf BSKT.HuyLop)
    End Sub

    ''' <summary>Deletes or cancels (viec: "xóa" or "hủy") the ticked classes once the user agrees, logging each.</summary>
    Private Sub LopDaTich(viec As String, loai As LoaiSuKien, lam As Action(Of Integer))
        Dim ds As List(Of DataRow) = TickedLops()
        If ds.Count = 0 Then
            Thongbao("Bạn hãy tích chọn các lớp cần " & viec, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        If Thongbao("Bạn có chắc chắn muốn " & viec & " " & ds.Count & " lớp đã chọn không?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' Each class is processed and then logged in turn. If one call throws, the classes
            ' before it stay done and logged, the rest are skipped, and LoadData is not reached,
            ' so the grid keeps the rows as they were before the command.
            For Each r As DataRow In ds
                lam(CInt(r("ID_lop_bskt")))
                SaveLog(ChucNang, loai, gobjUser.UserName & " " & viec & " lớp bskt " & r("Ten_lop_bskt").ToString() & " - ID " & r("ID_lop_bskt").ToString())
            Next
            LoadData()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnSaoChepLopTinChi_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSaoChepLopTinChi.ItemClick
        Dim ID_lop_bskt As Integer = FocusedLop()
        If ID_lop_bskt = 0 Then
            Thongbao("Bạn hãy chọn lớp cần sao chép", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Try
            ' The reload focuses the copy, not the source class.
            Dim ID_lop_moi As Integer = BSKT.SaoChepLop(ID_lop_bskt)
            SaveLog(ChucNang, LoaiSuKien.Them, gobjUser.UserName & " sao chép lớp bskt ID " & ID_lop_bskt & " thành ID " & ID_lop_moi)
            LoadData(ID_lop_moi)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

#Region "Class grid"
    ''' <summary>Course cells (columns tagged ID_mon_bskt) merge within one course; class cells never merge.</summary>
    Private Sub bgrvDanhSach_CellMerge(sender As Object, e As CellMergeEventArgs) Handles bgrvDanhSach.CellMerge
        ' Only columns whose Tag is "ID_mon_bskt" can merge, and only when both the course ID and
        ' the shown value match. Two classes of one course show its name once, but neighbouring
        ' courses with the same name stay apart because their IDs differ.
        If e.Column.Tag IsNot Nothing AndAlso e.Column.Tag.ToString() = "ID_mon_bskt" Then
            Dim m1 = bgrvDanhSach.GetRowCellValue(e.RowHandle1, "ID_mon_bskt")
            Dim m2 = bgrvDanhSach.GetRowCellValue(e.RowHandle2, "ID_mon_bskt")
            e.Merge = Object.Equals(m1, m2) AndAlso Object.Equals(e.CellValue1, e.CellValue2)
        Else
            e.Merge = False
        End If
        ' Handled = True makes the grid use this decision instead of its own value-based merging.
        e.Handled = True
    End Sub

    ''' <summary>A course value edited on one row (credits) is carried to the course's other class rows.</summary>
    Private Sub bgrvDanhSach_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles bgrvDanhSach.CellValueChanged
        ' Only the credits column is carried over; edits to every other column stay on their own
        ' row.
        If e.Column Is Nothing OrElse e.Column.FieldName <> "So_hoc_trinh" OrElse dtSouce Is Nothing Then Exit Sub
        Dim dr As DataRow = bgrvDanhSach.GetDataRow(e.RowHandle)
        If dr Is Nothing Then Exit Sub
        For Each r As DataRow In dtSouce.Rows
            ' Rows are matched on ID_mon_bskt, and deleted rows are skipped because their fields
            ' cannot be read or written. Each matching row becomes Modified.
            If r IsNot dr AndAlso r.RowState <> DataRowState.Deleted AndAlso Object.Equals(r("ID_mon_bskt"), dr("ID_mon_bskt")) Then
                r("So_hoc_trinh") = dr("So_hoc_trinh")
            End If
        Next
    End Sub

    ''' <summary>The teacher panel follows the focused course: only its department's teachers when the box is ticked.</summary>
    Private Sub bgrvDanhSach_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles bgrvDanhSach.FocusedRowChanged
        If dtGiaoVienMain Is Nothing Then Exit Sub
        Dim dr As DataRow = bgrvDanhSach.GetFocusedDataRow()
        If ckGiaoVien.Checked AndAlso dr IsNot Nothing AndAlso IsNumeric(dr("ID_bm")) Then
            ' The filter is applied to a copy and then turned into a new table, so dtGiaoVienMain
            ' itself is never filtered. A row with no numeric ID_bm, or an unticked box, shows
            ' every teacher.
            Dim dv As DataView = dtGiaoVienMain.Copy.DefaultView
            dv.RowFilter = "ID_bm=" & CInt(dr("ID_bm"))
            grcGiaoVien.DataSource = dv.ToTable
        Else
            grcGiaoVien.DataSource = dtGiaoVienMain
        End If
        grvGiaoVien.ExpandAllGroups()
    End Sub

    ''' <summary>Delete removes the class on the focused row (after the question).</summary>
    Private Sub bgrvDanhSach_KeyDown(sender As Object, e As KeyEventArgs) Handles bgrvDanhSach.KeyDown
        ' While a cell is being edited, Delete acts on the editor's text, not on the class.
        If e.KeyCode = Keys.Delete AndAlso Not bgrvDanhSach.IsEditing Then
            XoaLopDangTro()
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Drag a teacher or a room onto a class (or a class onto a teacher or a room)"
    ''' <summary>
    ''' A left press on a data row arms a drag; a right press on the class grid focuses the row
    ''' under the pointer and shows the class commands.
    ''' </summary>
    Private Sub grv_MouseDown(sender As Object, e As MouseEventArgs) Handles bgrvDanhSach.MouseDown, grvGiaoVien.MouseDown, grvPhongHoc.MouseDown
        Dim view As GridView = TryCast(sender, GridView)
        ' Cleared on every press, so a drag can only start from the latest left press.
        downHitInfo = Nothing
        Dim hitInfo As GridHitInfo = view.CalcHitInfo(New Point(e.X, e.Y))
        If e.Button = MouseButtons.Right AndAlso view Is bgrvDanhSach Then
            ' Group rows have negative handles and are not focused; the menu still opens for them.
            If hitInfo.InRow AndAlso hitInfo.RowHandle >= 0 Then view.FocusedRowHandle = hitInfo.RowHandle
            PopupMenu1.ShowPopup(view.GridControl.PointToScreen(New Point(e.X, e.Y)))
            ' Marking the event handled keeps the grid from running its own processing of the
            ' right press.
            DXMouseEventArgs.GetMouseArgs(e).Handled = True
            Exit Sub
        End If
        ' A press with Ctrl, Shift or Alt held does not arm a drag, so those clicks keep the
        ' grid's usual selection behaviour.
        If Control.ModifierKeys <> Keys.None Then Exit Sub
        If e.Button = MouseButtons.Left AndAlso hitInfo.InRow AndAlso hitInfo.RowHandle >= 0 Then
            downHitInfo = hitInfo
        End If
    End Sub

    Private Sub grv_MouseMove(sender As Object, e As MouseEventArgs) Handles bgrvDanhSach.MouseMove, grvGiaoVien.MouseMove, grvPhongHoc.MouseMove
        Dim view As GridView = TryCast(sender, GridView)
        If e.Button = MouseButtons.Left AndAlso downHitInfo IsNot Nothing Then
            Dim dragSize As Size = SystemInformation.DragSize
            ' The drag starts only once the pointer leaves a DragSize rectangle centred on the
            ' press point. With a 4 × 4 size, a move of more than 2 pixels from the press starts
            ' it.
            Dim dragRect As New Rectangle(New Point(downHitInfo.HitPoint.X - dragSize.Width \ 2, downHitInfo.HitPoint.Y - dragSize.Height \ 2), dragSize)
            If Not dragRect.Contains(New Point(e.X, e.Y)) Then
                Dim r As DataRow = view.GetDataRow(downHitInfo.RowHandle)
                ' Cleared before DoDragDrop, so one press starts at most one drag; the dragged
                ' DataRow itself is the payload.
                downHitInfo = Nothing
                If r IsNot Nothing Then
                    view.GridControl.DoDragDrop(r, DragDropEffects.Move)
                    DXMouseEventArgs.GetMouseArgs(e).Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub grc_DragOver(sender As Object, e As DragEventArgs) Handles grcDanhSach.DragOver, grcGiaoVien.DragOver, grcPhongHoc.DragOver
        Dim grc As GridControl = TryCast(sender, GridControl)
        Dim r As DataRow = TryCast(e.Data.GetData(GetType(DataRow)), DataRow)
        ' A row can be dropped only on a grid bound to another table, so a row dragged within its
        ' own grid shows no drop. While the teacher list is filtered, its DataSource is the
        ' filtered copy.
        If r IsNot Nothing AndAlso grc IsNot Nothing AndAlso r.Table IsNot TryCast(grc.DataSource, DataTable) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub grc_DragDrop(sender As Object, e As DragEventArgs) Handles grcDanhSach.DragDrop, grcGiaoVien.DragDrop, grcPhongHoc.DragDrop
        Dim grc As GridControl = TryCast(sender, GridControl)
        Dim r As DataRow = TryCast(e.Data.GetData(GetType(DataRow)), DataRow)
        If r Is Nothing OrElse grc Is Nothing Then Exit Sub
        Dim view As GridView = TryCast(grc.MainView, GridView)
        ' DragEventArgs gives screen coordinates, which must be converted to the grid's client
        ' area before the hit test.
        Dim hit As GridHitInfo = view.CalcHitInfo(grc.PointToClient(New Point(e.X, e.Y)))
        If Not hit.InRow OrElse hit.RowHandle < 0 Then Exit Sub
        Dim target As DataRow = view.GetDataRow(hit.RowHandle)
        ' Dropping onto a row of the dragged row's own table does nothing.
        If target Is Nothing OrElse target.Table Is r.Table Then Exit Sub

        ' The class is the row from the class grid; the other row is the teacher or the room.
        Dim lop As DataRow, nguon As DataRow
        If grc Is grcDanhSach Then
            lop = target : nguon = r
        Else
            ' When the drop lands on the teacher or room grid, the dragged row is taken as the
            ' class. A teacher dropped on the room grid therefore reaches GanChoLop with the
            ' teacher row as the class and stops at its first check.
            lop = r : nguon = target
        End If
        Try
            GanChoLop(lop, nguon)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Gives the class the teacher (a row with ID_cb) or the room (a row with ID_phong), in the database and on the grid.</summary>
    Private Sub GanChoLop(lop As DataRow, nguon As DataRow)
        ' Rejects both a row from another table and a course row that has no class yet.
        If Not lop.Table.Columns.Contains("ID_lop_bskt") OrElse Not IsNumeric(lop("ID_lop_bskt")) Then
            Thongbao("Môn học này chưa có lớp, bạn hãy thêm lớp trước", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim ID_lop_bskt As Integer = CInt(lop("ID_lop_bskt"))
        If nguon.Table.Columns.Contains("ID_cb") Then
            ' The database is updated before the grid row, so if SetGiaoVien or SetPhongHoc
            ' throws, the row stays as it was; the grid changes leave the row Modified.
            BSKT.SetGiaoVien(ID_lop_bskt, CInt(nguon("ID_cb")))
            lop("ID_cb") = nguon("ID_cb")
            lop("Ma_cb") = nguon("Ma_cb")
            lop("Ho_ten") = nguon("Ho_ten")
            SaveLog(ChucNang, LoaiSuKien.Sua, gobjUser.UserName & " kéo giáo viên " & nguon("Ma_cb").ToString() & " cho lớp bskt " & lop("Ten_lop_bskt").ToString() & " - ID " & ID_lop_bskt)
        ElseIf nguon.Table.Columns.Contains("ID_phong") Then
            BSKT.SetPhongHoc(ID_lop_bskt, CInt(nguon("ID_phong")))
            lop("ID_phong") = nguon("ID_phong")
            ' The room's So_phong is shown in the class row's Ten_phong column.
            lop("Ten_phong") = nguon("So_phong")
            SaveLog(ChucNang, LoaiSuKien.Sua, gobjUser.UserName & " kéo phòng " & nguon("So_phong").ToString() & " cho lớp bskt " & lop("Ten_lop_bskt").ToString() & " - ID " & ID_lop_bskt)
        End If
    End Sub
#End Region

End Class
