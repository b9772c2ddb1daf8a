' Handles editing of a week-by-week course plan grid (grvDanhSach), whose columns are named
' "T.<ID_kh_tuan>", and reads that grid's data back out. The Delete key clears the selected week
' cells. Teacher and room rows can be dragged from the side grids onto a plan row. Moving the
' focused plan row refills the side panel for the selected tab. The drag path runs MouseDown,
' which records downHitInfo, then MouseMove, which starts DoDragDrop with a DataRow, then DragOver
' and DragDrop. The helper functions scan the "T." week columns of a plan row to find the first
' and last planned week, a weekly period count and runs of equal weekly values.
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraSplashScreen
Imports ESS.Bussines
Imports ESS.Objects
Imports ESSConnect

Partial Public Class frmKeHoachMonChiTietList_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be non-zero before any drop is accepted; DragDrop shows a message and stops while it is
    ''' 0.
    ''' </summary>
    Dim mID_dot_tuyen As Integer
    ''' <summary>
    ''' Full teacher list; the teacher grid shows either this table or a filtered copy of it,
    ''' depending on chkGiaoVien.
    ''' </summary>
    Dim dtGiaoVienMain As DataTable
    Dim dtPhongHoc As DataTable
    ''' <summary>
    ''' Credit classes filtered by subject, system and specialisation when the credit-class tab is
    ''' shown; its DefaultView filter is left set after each focus change.
    ''' </summary>
    Dim dtLop_tin_chi As DataTable
    ''' <summary>
    ''' Cache of subject data, loaded from dmMonHoc on first use by GetValueFromMon and reused
    ''' afterwards.
    ''' </summary>
    Dim _dtMon As DataTable
    ''' <summary>
    ''' Optional per-plan overrides that GetValueFromSource consults before falling back to the
    ''' subject cache.
    ''' </summary>
    Dim _dtSouce As DataTable

    ''' <summary>
    ''' On Delete, after a Yes confirmation, clears every selected cell that lies in a week column,
    ''' row by row, and then reformats the grid from its data source.
    ''' </summary>
    Private Sub grvDanhSach_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grvDanhSach.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If (MessageBox.Show("Chắc chắn bạn muốn xóa những kế hoạch được chọn không?", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    Dim source As DataTable = grcDanhSach.DataSource
                    Dim selectedRows() = Me.grvDanhSach.GetSelectedRows
                    For i = 0 To selectedRows.Length - 1
                        Dim selectedCells = Me.grvDanhSach.GetSelectedCells(selectedRows(i))
                        ' The row's ID_kh_mon is read as text and converted to Integer implicitly.
                        Dim ID_kh_mon As Integer = grvDanhSach.GetRowCellValue(selectedRows(i), "ID_kh_mon").ToString
                        For j = 0 To selectedCells.Length - 1
                            Dim columnName As String = selectedCells(j).FieldName
                            ' Only week columns contain a dot, so cells in other columns are
                            ' skipped; for "T.15" the second part, 15, is the week plan ID.
                            If (columnName.Split(".").Length > 1) Then
                                Dim ID_kh_tuan As Integer = columnName.Split(".")(1)
                                mkhMonCT.XoaKeHoach_New(source, ID_kh_mon, ID_kh_tuan)
                            End If
                        Next
                    Next
                    FormatGridView(source)
                End If
            End If
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling every collapse keeps all teacher groups open; grvPhongHoc uses the same handler
    ''' body.
    ''' </summary>
    Private Sub grvGiaoVien_GroupRowCollapsing(sender As Object, e As RowAllowEventArgs) Handles grvGiaoVien.GroupRowCollapsing
        Try
            e.Allow = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grvPhongHoc_GroupRowCollapsing(sender As Object, e As RowAllowEventArgs) Handles grvPhongHoc.GroupRowCollapsing
        Try
            e.Allow = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Regrouping would otherwise show new groups collapsed, so all groups are expanded again once
    ''' grouping ends; grvPhongHoc does the same.
    ''' </summary>
    Private Sub grvGiaoVien_EndGrouping(sender As Object, e As EventArgs) Handles grvGiaoVien.EndGrouping
        Try
            Dim grv As GridView = sender
            grv.ExpandAllGroups()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grvPhongHoc_EndGrouping(sender As Object, e As EventArgs) Handles grvPhongHoc.EndGrouping
        Try
            Dim grv As GridView = sender
            grv.ExpandAllGroups()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the three grids; it records the row under a plain left click as a possible drag
    ''' start and clears any earlier one. Clicks made with a modifier key, or outside a data row,
    ''' leave downHitInfo as Nothing.
    ''' </summary>
    Private Sub grvDanhSachHocPhan_MouseDown(ByVal sender As Object, e As MouseEventArgs) Handles grvDanhSach.MouseDown, grvGiaoVien.MouseDown, grvPhongHoc.MouseDown
        Dim view As GridView = TryCast(sender, GridView)
        downHitInfo = Nothing

        Dim hitInfo As GridHitInfo = view.CalcHitInfo(New Point(e.X, e.Y))
        If Control.ModifierKeys <> Keys.None Then Return
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso hitInfo.RowHandle >= 0 Then
            downHitInfo = hitInfo
        End If
    End Sub

    ''' <summary>
    ''' Only the teacher and room grids start drags, because only they are wired to this handler.
    ''' The drag begins once the pointer leaves a SystemInformation.DragSize box centred on the
    ''' press point.
    ''' </summary>
    Private Sub grvGiaoVien_MouseMove(ByVal sender As Object, e As MouseEventArgs) Handles grvGiaoVien.MouseMove, grvPhongHoc.MouseMove
        Dim view As GridView = TryCast(sender, GridView)
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso downHitInfo IsNot Nothing Then

            Dim dragSize As Size = SystemInformation.DragSize
            ' For example, with a 4x4 drag size and a press at (100,50), the box spans x 98–101
            ' and y 48–51, so moving to (102,50) starts the drag.
            Dim dragRect As New Rectangle(New Point(downHitInfo.HitPoint.X - dragSize.Width / 2, downHitInfo.HitPoint.Y - dragSize.Height / 2), dragSize)

            If Not dragRect.Contains(New Point(e.X, e.Y)) Then
                Dim r As DataRow = view.GetDataRow(downHitInfo.RowHandle)
                view.GridControl.DoDragDrop(r, DragDropEffects.Move)
                ' Clearing downHitInfo and marking the mouse event handled stops a second drag
                ' from starting and stops the grid from treating the move as a selection.
                downHitInfo = Nothing
                DXMouseEventArgs.GetMouseArgs(e).Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only a DataRow payload, the kind MouseMove sends, shows the Move cursor over the plan grid
    ''' or the teacher grid.
    ''' </summary>
    Private Sub grcDanhSachPhong_DragOver(ByVal sender As Object, e As DragEventArgs) Handles grcDanhSach.DragOver, grcGiaoVien.DragOver
        If e.Data.GetDataPresent(GetType(DataRow)) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Applies a dropped teacher or room row to the plan row under the cursor. The dragged row's
    ''' columns decide which: ID_cb marks a teacher and ID_phong_hoc marks a room.
    ''' </summary>
    Private Sub grcDanhSachPhong_DragDrop(ByVal sender As Object, e As DragEventArgs) Handles grcDanhSach.DragDrop, grcGiaoVien.DragDrop
        If e.Data.GetDataPresent(GetType(DataRow)) Then
            If mID_dot_tuyen = 0 Then
                MessageBox.Show("Vui lòng chọn đợt tuyển sinh")
                Exit Sub
            End If
            Dim grcTarget As GridControl = TryCast(sender, GridControl)
            Dim dtTarget As DataTable = TryCast(grcTarget.DataSource, DataTable)
            Dim r As DataRow = TryCast(e.Data.GetData(GetType(DataRow)), DataRow)

            ' Only drops on grcDanhSach are processed; a drop on grcGiaoVien passes DragOver but
            ' matches no case, so nothing happens.
            Select Case grcTarget.Name.ToLower
                Case "grcdanhsach"
                    ' The dragged row must come from a different table than the target, so
                    ' dragging a plan row onto its own grid does nothing.
                    If Not r Is Nothing AndAlso Not dtTarget Is Nothing AndAlso Not r.Table Is dtTarget Then

                        ' The drop position is in screen coordinates and must be converted to
                        ' client coordinates before the hit test finds the target row.
                        Dim hit As GridHitInfo = Me.grvDanhSach.CalcHitInfo(grcTarget.PointToClient(New Point(e.X, e.Y)))

                        If r.Table.Columns.Contains("ID_cb") Then
                            Dim ID_cb As String = r("ID_cb")
                            Dim Ho_ten As String = r("Ho_ten")
                            Dim Ma_cb As String = r("Ma_cb")
                            Dim rH As Integer = hit.RowHandle
                            Dim ID_kh_mon As Integer = grvDanhSach.GetRowCellValue(rH, "ID_kh_mon")
                            ' A teacher is written into the grid cells and passed to mkhMonCT. The
                            ' change is logged, and the user can then choose to push it to
                            ' existing schedules.
                            grvDanhSach.SetRowCellValue(rH, "ID_cb", ID_cb)
                            grvDanhSach.SetRowCellValue(rH, "Ma_cb", Ma_cb)
                            grvDanhSach.SetRowCellValue(rH, "Ho_ten", Ho_ten)
                            mkhMonCT.SetGiaoVien(ID_kh_mon, ID_cb, Ho_ten)
                            SaveLog(160156, LoaiSuKien.Sua, gobjUser.UserName & " kéo giáo viên " & Ma_cb & " cho chuyên ngành ts " & grvDanhSach.GetRowCellValue(rH, "Chuyen_nganh") & " môn " & grvDanhSach.GetRowCellValue(rH, "Ten_mon") & " - ID " & ID_kh_mon)
                            If MessageBox.Show("Bạn vừa kéo giáo viên! Bạn có muốn cập nhập lại các lịch học của lớp này theo giáo viên vừa kéo ?" & vbCrLf & "Nhấn Yes để update, sẽ tiến hành kiểm tra, nếu đã có lịch học sẽ update theo!", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                UpdateGiaoVienChoLopTinChiSuKien(Me.grvDanhSach.GetDataRow(rH))
                            End If
                        End If
                        If r.Table.Columns.Contains("ID_phong_hoc") Then
                            Dim ID_phong_hoc As Integer = r("ID_phong_hoc")
                            Dim So_phong As String = r("So_phong")
                            Dim rH As Integer = hit.RowHandle
                            Dim colName As String = If(hit.Column Is Nothing, "", hit.Column.FieldName)
                            Dim ID_kh_mon As Integer = grvDanhSach.GetRowCellValue(rH, "ID_kh_mon")
                            ' The room values are written only when the drop lands on the So_phong
                            ' cell, but the log entry and the schedule update prompt below still
                            ' run for a drop anywhere on the row.
                            If colName.ToLower = "so_phong" Then
                                grvDanhSach.SetRowCellValue(rH, "Changed", True)
                                grvDanhSach.SetRowCellValue(rH, "ID_phong_hoc", ID_phong_hoc)
                                grvDanhSach.SetRowCellValue(rH, colName, So_phong)
                                mkhMonCT.SetPhongHoc(ID_kh_mon, ID_phong_hoc, So_phong)
                            End If
                            SaveLog(160156, LoaiSuKien.Sua, gobjUser.UserName & " kéo phòng " & So_phong & " chuyên ngành ts " & grvDanhSach.GetRowCellValue(rH, "Chuyen_nganh") & " môn " & grvDanhSach.GetRowCellValue(rH, "Ten_mon") & " - ID " & ID_kh_mon)
                            If MessageBox.Show("Bạn vừa kéo phòng học! Bạn có muốn cập nhập lại các lịch học của lớp này theo phòng học vừa kéo ?" & vbCrLf & "Nhấn Yes để update, sẽ tiến hành kiểm tra, nếu đã có lịch học sẽ update theo!", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                UpdatePhongHocChoLopTinChiSuKien(Me.grvDanhSach.GetDataRow(rH))
                            End If
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Column headers are normally painted by the skin; allowing colouring only for columns with a
    ''' BackColor set lets those headers show their own background.
    ''' </summary>
    Private Sub grvDanhSach_CustomDrawColumnHeader(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.ColumnHeaderCustomDrawEventArgs) Handles grvDanhSach.CustomDrawColumnHeader
        If e.Column Is Nothing Then Return ' Skip the indicator column 
        If e.Column.AppearanceHeader.BackColor <> Color.Empty Then DirectCast(e.Info, HeaderObjectInfoArgs).AllowColoring = True
    End Sub

    ''' <summary>
    ''' Refills the side panel of the currently selected tab for the newly focused plan row while a
    ''' wait form is shown. Any error is swallowed, and Finally always closes the wait form.
    ''' </summary>
    Private Sub grvDanhSach_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvDanhSach.FocusedRowChanged
        Try
            Try
                If grvDanhSach.DataSource Is Nothing Then Exit Sub
                SplashScreenManager.ShowForm(Me, GetType(waitForm), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Đang khởi tạo dữ liệu...")

                Dim ID_mon As Integer = grvDanhSach.GetFocusedRow()("ID_mon")
                Dim ID_he As Integer = grvDanhSach.GetFocusedRow()("ID_he")
                Dim ID_chuyen_nganh As Integer = grvDanhSach.GetFocusedRow()("ID_chuyen_nganh")

                If tb_GiaoVien_LopTC.SelectedPage.Name.ToString.ToLower = "tbgiaovien" Then
                    If chkGiaoVien.Checked Then
                        ' A non-numeric ID_bo_mon filters on 0. Filtering a copy leaves the
                        ' DefaultView of dtGiaoVienMain unfiltered for the unchecked case.
                        Dim ID_bo_mon As Integer = IIf(IsNumeric(grvDanhSach.GetFocusedRow()("ID_bo_mon")), grvDanhSach.GetFocusedRow()("ID_bo_mon"), 0)
                        Dim dv As DataView = dtGiaoVienMain.Copy.DefaultView
                        dv.RowFilter = "ID_bm=" & ID_bo_mon
                        grcGiaoVien.DataSource = dv.ToTable
                        grvGiaoVien.ExpandAllGroups()
                    Else
                        grcGiaoVien.DataSource = dtGiaoVienMain
                        grvGiaoVien.ExpandAllGroups()
                    End If
                End If
                If tb_GiaoVien_LopTC.SelectedPage.Name.ToString.ToLower = "tbphonghoc" Then
                    grcPhongHoc.DataSource = dtPhongHoc
                    grvPhongHoc.ExpandAllGroups()
                End If
                If tb_GiaoVien_LopTC.SelectedPage.Name.ToString.ToLower = "tbloptinchi" Then
                    If Not IsNothing(dtLop_tin_chi) Then
                        lbMaMon.Text = grvDanhSach.GetFocusedDataRow()("Ky_hieu").ToString
                        lbHocMoi.Text = grvDanhSach.GetFocusedDataRow()("Si_so").ToString
                        Dim dv As DataView = dtLop_tin_chi.DefaultView
                        ' Wrapping the comma list in commas matches whole IDs only. With
                        ' ID_chuyen_nganhs "3,12", the text ",3,12," is LIKE "%,12,%", but
                        ' specialisation 2 does not match.
                        dv.RowFilter = "ID_mon=" & ID_mon & " AND ID_he = " & ID_he & " AND ',' + ID_chuyen_nganhs + ',' LIKE '%," & ID_chuyen_nganh & ",%'"
                        lbDaMo.Text = dv.Count
                        ' Builds a display table from the filtered classes; So_nhom_th is added as
                        ' a column but never filled.
                        Dim dtbl As New DataTable
                        dtbl.Columns.Add("ID_mon")
                        dtbl.Columns.Add("ID_lop_bskt")
                        dtbl.Columns.Add("Ten_lop_bskt")
                        dtbl.Columns.Add("So_nhom_th")
                        For i = 0 To dv.Count - 1
                            Dim dr As DataRow = dtbl.NewRow
                            dr("ID_mon") = ID_mon
                            dr("ID_lop_bskt") = dv(i)("ID_lop_bskt")
                            dr("Ten_lop_bskt") = dv(i)("Ten_lop_bskt")
                            dtbl.Rows.Add(dr)
                        Next

                        grcLopTinChi.DataSource = dtbl


                    End If
                End If

            Catch ex As Exception
            Finally
                SplashScreenManager.CloseForm(False)
            End Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the named column of the first cached dmMonHoc row for the subject, or "" when the
    ''' subject is missing. fileName must be one of the five selected columns.
    ''' </summary>
    Private Function GetValueFromMon(ByVal ID_mon As Integer, ByVal fileName As String) As String
        If IsNothing(_dtMon) Then _dtMon = Connect.SelectTable("Select ID_mon,Ky_hieu,So_hoc_trinh,Ly_thuyet,Thuc_hanh FROM dmMonHoc")
        Dim dR() = _dtMon.Select("ID_mon='" & ID_mon & "'")
        If dR.Length > 0 Then
            Return dR(0)(fileName).ToString
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Looks up the value in _dtSouce for this plan and subject first. It falls back to the subject
    ''' cache when _dtSouce is not loaded, has no matching row or lacks the column.
    ''' </summary>
    Private Function GetValueFromSource(ByVal ID_kh_mon As Integer, ByVal ID_mon As Integer, ByVal fileName As String) As String
        If IsNothing(_dtSouce) Then
            Return GetValueFromMon(ID_mon, fileName)
        End If
        Dim dR() = _dtSouce.Select("ID_kh_mon = '" & ID_kh_mon & "' AND ID_mon='" & ID_mon & "'")
        If dR.Length > 0 Then
            If _dtSouce.Columns.Contains(fileName) Then
                Return dR(0)(fileName).ToString
            Else
                Return GetValueFromMon(ID_mon, fileName)
            End If
        Else
            Return GetValueFromMon(ID_mon, fileName)
        End If
    End Function
    ''' <summary>
    ''' Scans the weeks in plan order and stops at the first one whose cell is numeric or shaped
    ''' "a/b". An "a/b" cell gives a+b when that sum exceeds 5; in every other case, including no
    ''' match, the result is 5.
    ''' </summary>
    Private Function GetFirstSoTietTuan(ByVal ID_mon As Integer, ByVal ID_he As Integer, ByVal ID_chuyen_nganh As Integer, ByVal source As DataTable, ByVal khTuan As KeHoachTuan_BLL) As Integer
        Dim dR() = source.Select("ID_mon='" & ID_mon & "' AND ID_he='" & ID_he & "' AND ID_chuyen_nganh ='" & ID_chuyen_nganh & "'")
        Dim first As Integer = 5
        If dR.Length > 0 Then
            For i = 0 To khTuan.Count - 1
                If source.Columns.Contains("T." & khTuan.KeHoachTuan(i).ID_kh_tuan) Then
                    ' For example, "3/4" gives 7, "2/2" gives 4 and so returns 5, and a plain
                    ' number such as "6" leaves the sum at 0 and returns 5.
                    If IsNumeric(dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan)) Or dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString.Split("/").Length = 2 Then
                        Dim socacbuoi As Integer = 0
                        If dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString.Split("/").Length = 2 Then
                            Dim arr() As String = dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString.Split("/")
                            socacbuoi += IIf(IsNumeric(arr(0)), arr(0), 0)
                            socacbuoi += IIf(IsNumeric(arr(1)), arr(1), 0)
                        End If
                        If socacbuoi > 5 Then
                            Return socacbuoi
                        Else
                            Return first
                        End If
                    End If
                End If
            Next
        End If
        Return first
    End Function

    ''' <summary>
    ''' Returns Tuan_thu of the earliest week whose cell is numeric or shaped "a/b" for the first
    ''' matching plan row, or 0 when there is none.
    ''' </summary>
    Private Function GetTu_tuan(ByVal ID_mon As Integer, ByVal ID_he As Integer, ByVal ID_chuyen_nganh As Integer, ByVal source As DataTable, ByVal khTuan As KeHoachTuan_BLL) As Integer
        Dim dR() = source.Select("ID_mon='" & ID_mon & "' AND ID_he = '" & ID_he & "' AND ID_chuyen_nganh ='" & ID_chuyen_nganh & "'")
        If dR.Length > 0 Then
            For i = 0 To khTuan.Count - 1
                If source.Columns.Contains("T." & khTuan.KeHoachTuan(i).ID_kh_tuan) Then
                    If IsNumeric(dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan)) Or dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString.Split("/").Length = 2 Then
                        Return khTuan.KeHoachTuan(i).Tuan_thu
                    End If
                End If
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Mirrors GetTu_tuan but walks the weeks backwards, so it returns the latest planned week's
    ''' Tuan_thu, or 0.
    ''' </summary>
    Private Function GetDenTuan(ByVal ID_mon As Integer, ByVal ID_he As Integer, ByVal ID_chuyen_nganh As Integer, ByVal source As DataTable, ByVal khTuan As KeHoachTuan_BLL) As Integer
        Dim dR() = source.Select("ID_mon='" & ID_mon & "' AND ID_he = '" & ID_he & "' AND ID_chuyen_nganh ='" & ID_chuyen_nganh & "'")
        If dR.Length > 0 Then
            For i = khTuan.Count - 1 To 0 Step -1
                If source.Columns.Contains("T." & khTuan.KeHoachTuan(i).ID_kh_tuan) Then
                    If IsNumeric(dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan)) Or dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString.Split("/").Length = 2 Then
                        Return khTuan.KeHoachTuan(i).Tuan_thu
                    End If
                End If

            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Splits the first row of the plan into stages of consecutive weeks whose cells have identical
    ''' text. Each stage is returned as Giai_doan(from week, to week, value); blank or non-numeric
    ''' cells start no stage. Week columns absent from source are skipped without ending a stage.
    ''' </summary>
    Private Function GetDanhSachGiaiDoan(ByVal ID_kh_mon As Integer, ByVal source As DataTable, ByVal khTuan As KeHoachTuan_BLL) As List(Of Giai_doan)
        Dim dR() = source.Select("ID_kh_mon='" & ID_kh_mon & "'")
        Dim dsGiaiDoan As New List(Of Giai_doan)
        If dR.Length > 0 Then
            Dim tu_tuan As Integer = 0
            Dim den_tuan As Integer = 0
            ' For example, weeks 1–4 holding "3/2", "3/2", "", "4/1" give stages (1,2,"3/2") and
            ' (4,4,"4/1"): the blank at week 3 closes the first stage at 3−1.
            For i = 0 To khTuan.Count - 1
                If source.Columns.Contains("T." & khTuan.KeHoachTuan(i).ID_kh_tuan) Then
                    Dim tu_tuan_temp As Integer = khTuan.KeHoachTuan(i).Tuan_thu
                    If IsNumeric(dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan)) Or dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString.Split("/").Length = 2 Then
                        tu_tuan = tu_tuan_temp
                        ' The last week starts and ends its own stage when it is planned.
                        If i = khTuan.Count - 1 Then dsGiaiDoan.Add(New Giai_doan(tu_tuan, tu_tuan, dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan)))
                        For j = i + 1 To khTuan.Count - 1
                            If source.Columns.Contains("T." & khTuan.KeHoachTuan(j).ID_kh_tuan) Then
                                Dim den_tuan_temp = khTuan.KeHoachTuan(j).Tuan_thu
                                Dim khac As Boolean = dR(0)("T." & khTuan.KeHoachTuan(j).ID_kh_tuan).ToString <> dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan).ToString
                                If j = khTuan.Count - 1 Or khac Then
                                    ' The stage closes one week before j, because week j starts a
                                    ' new value, unless j is the last week with the same value,
                                    ' which is then included.
                                    den_tuan = IIf(j = khTuan.Count - 1 And Not khac, den_tuan_temp, den_tuan_temp - 1)
                                    dsGiaiDoan.Add(New Giai_doan(tu_tuan, den_tuan, dR(0)("T." & khTuan.KeHoachTuan(i).ID_kh_tuan)))
                                    tu_tuan = 0
                                    den_tuan = 0
                                    ' Moving i to j−1 makes the outer loop's Next land on j, so
                                    ' the week that ended the stage starts the next one. When the
                                    ' stage ran to the last week, i is set to j and the loop ends.
                                    i = IIf(j = khTuan.Count - 1 And Not khac, j, j - 1)
                                    Exit For

                                End If
                            End If
                        Next
                    End If
                End If
            Next
        End If
        Return dsGiaiDoan
    End Function
End Class
