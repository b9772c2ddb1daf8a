Imports ESS.Bussines
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI

''' <summary>
''' The handlers of the exam-organisation screen: a subject's exam details, rooms and candidates,
''' saving and updating the organisation, and printing its papers for the chosen rooms.
''' </summary>
Partial Public Class frmTS_ToChucThiTheoMonThi

    ' Moved here from frmTS_ToChucThiTheoMonThi_DongTui_ThuCong.Load.vb, whose form has no cmdAdd_TS:
    ' the rooms and candidates of the sitting, to choose the rooms the subject is sat in.
    Private Sub cmdAdd_TS_Click(sender As Object, e As EventArgs) Handles cmdAdd_TS.Click
        ' Does nothing while mLoader is False.
        If mLoader = False Then Exit Sub
        ' With no sitting chosen in the tree (Dot_thi 0), the click is ignored without a message.
        If TreeView_TuyenSinh1.Dot_thi > 0 Then
            If cmbID_mon.Text <> "" Then
                ' Copies the tree's year, system and sitting into the form fields. The subject,
                ' save and print handlers in this file read these fields instead of the tree.
                mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh
                mID_he = TreeView_TuyenSinh1.ID_he
                mDot_thi = TreeView_TuyenSinh1.Dot_thi
                objDanhSach = New DanhSachThiSinh_Bussines
                ' Loads the rooms of the whole sitting, not just of one subject, so the user can
                ' tick from every room before the subject's exam is saved.
                mdtDanhSachPhongThi_DotThi = objDanhSach.Load_DanhSachPhongThi_DotThi(mNam_tuyen_sinh, mID_he, mDot_thi)
                Me.grcDanhSachPhongThi.DataSource = mdtDanhSachPhongThi_DotThi.DefaultView

                ''2.Load danh sach thi sinh du thi trong dot
                mdtDanhSachThiSinh_DotThi = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi(mNam_tuyen_sinh, mID_he, mDot_thi)
                ' Candidates of the whole sitting. The room-selection filter and the print views
                ' are later built over this table.
                Me.grcDanhSachThiChon.DataSource = mdtDanhSachThiSinh_DotThi.DefaultView
            Else
                Thongbao("Bạn hãy chọn môn thi", MsgBoxStyle.Information, "Thông báo", System.Drawing.ContentAlignment.MiddleCenter)
            End If
        End If

    End Sub

#Region "Subject, rooms and candidates"
    ''' <summary>
    ''' Shows the chosen subject's exam: its details, its rooms and its candidates; a subject not
    ''' organised yet shows empty lists. Also called with Nothing arguments after a tree selection.
    ''' </summary>
    Private Sub cmbID_mon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_mon.SelectedIndexChanged
        If mLoader = False Then Exit Sub
        ' Resets the state first: ID_thi_ts 0 marks the subject as not organised, and Nothing
        ' tables make the grids empty unless the load below finds an exam.
        ID_thi_ts = 0
        mdtDanhSachPhongThi_DotThi = Nothing
        mdtDanhSachThiSinh_DotThi = Nothing
        ' SelectedValue can still be Nothing while the combo is being bound, so it is tested as
        ' well as the text.
        If TreeView_TuyenSinh1.Dot_thi > 0 AndAlso cmbID_mon.Text <> "" AndAlso cmbID_mon.SelectedValue IsNot Nothing Then
            ID_mon = cmbID_mon.SelectedValue
            objDanhSach = New DanhSachThiSinh_Bussines(mNam_tuyen_sinh, mID_he, mDot_thi, False)
            Dim dtTS As DataTable = objDanhSach.Load_DanhSachToChucThi_DotThi_MonThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
            ' Only the first row is used. With no rows, ID_thi_ts stays 0 and both grids are
            ' cleared.
            If dtTS.Rows.Count > 0 Then
                Dim dr As DataRow = dtTS.Rows(0)
                ID_thi_ts = dr("ID_thi_ts")
                ' Each detail is copied only when it is not DBNull. A null field leaves the
                ' control showing whatever it held before.
                If Not IsDBNull(dr("Ngay_thi")) Then dtpNgay_thi.Value = dr("Ngay_thi")
                If Not IsDBNull(dr("Thoi_gian_thi_mon")) Then txtThoi_gian.Text = dr("Thoi_gian_thi_mon").ToString
                If Not IsDBNull(dr("ID_hinh_thuc_thi")) Then cmbHinh_thuc_thi.SelectedValue = dr("ID_hinh_thuc_thi")
                If Not IsDBNull(dr("Thoi_gian_thi")) Then txtThoi_gian_thi_mon.Text = dr("Thoi_gian_thi").ToString
                If Not IsDBNull(dr("Cum_thi")) Then txtCum_thi.Text = dr("Cum_thi").ToString
                If Not IsDBNull(dr("Ngay_du_thi")) Then txtNgay_du_thi.Text = dr("Ngay_du_thi").ToString
                If Not IsDBNull(dr("Dia_diem_thi")) Then txtDia_diem_thi.Text = dr("Dia_diem_thi").ToString
                ' These per-subject lists replace the sitting-wide ones loaded by cmdAdd_TS_Click,
                ' so only rooms already assigned to the subject appear.
                mdtDanhSachPhongThi_DotThi = objDanhSach.Load_DanhSachPhongThi_DotThi_TheoMonThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
                mdtDanhSachThiSinh_DotThi = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_TheoMonThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon)
            End If
        End If
        ' The room table decides for both grids. The two tables are loaded together above, so both
        ' are either set or Nothing.
        If mdtDanhSachPhongThi_DotThi Is Nothing Then
            grcDanhSachPhongThi.DataSource = Nothing
            grcDanhSachThiChon.DataSource = Nothing
        Else
            grcDanhSachPhongThi.DataSource = mdtDanhSachPhongThi_DotThi.DefaultView
            grcDanhSachThiChon.DataSource = mdtDanhSachThiSinh_DotThi.DefaultView
        End If
        ' If the box was ticked, clearing it raises chkChonPhong_CheckedChanged, which unticks
        ' every row of the newly loaded room table.
        chkChonPhong.Checked = False
        ' Read after rebinding, so the count in the caption matches the current candidate list.
        grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH THAM GIA DỰ THI - TỔNG SỐ: " & grvDanhSachThiChon.RowCount
    End Sub

    ''' <summary>Shows the candidates of the rooms selected in the room list (all of them when none is selected).</summary>
    Private Sub grvDanhSachPhongThi_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles grvDanhSachPhongThi.SelectionChanged
        ' Before any rooms are loaded there is nothing to filter.
        If mdtDanhSachThiSinh_DotThi Is Nothing Then Exit Sub
        Dim ids As New List(Of String)
        ' GetSelectedRows gives row handles. Handles with no data row behind them are skipped.
        For Each h As Integer In grvDanhSachPhongThi.GetSelectedRows()
            Dim dr As DataRow = grvDanhSachPhongThi.GetDataRow(h)
            If dr IsNot Nothing Then ids.Add(dr("ID_phong_thi").ToString)
        Next
        ' For example, selecting rooms with IDs 3 and 7 gives "ID_phong_thi IN (3,7)", and
        ' selecting none clears the filter. The IDs are written unquoted, so the column is used as
        ' a number. Prints are not narrowed by this filter, because ThiSinhIn builds its own
        ' DataView.
        mdtDanhSachThiSinh_DotThi.DefaultView.RowFilter = If(ids.Count = 0, "", "ID_phong_thi IN (" & String.Join(",", ids) & ")")
        grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH THAM GIA DỰ THI - TỔNG SỐ: " & grvDanhSachThiChon.RowCount
    End Sub

    ''' <summary>Ticks or clears every room in the list ("Chọn tất cả").</summary>
    Private Sub chkChonPhong_CheckedChanged(sender As Object, e As EventArgs) Handles chkChonPhong.CheckedChanged
        If mdtDanhSachPhongThi_DotThi Is Nothing Then Exit Sub
        ' Sets Chon on every row of the room table's default view; PhongChon later reads these
        ' ticks.
        For Each drv As DataRowView In mdtDanhSachPhongThi_DotThi.DefaultView
            drv("Chon") = chkChonPhong.Checked
        Next
    End Sub

    ''' <summary>Stores a room's exam address as soon as it is edited in the room list.</summary>
    Private Sub grvDanhSachPhongThi_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grvDanhSachPhongThi.CellValueChanged
        Try
            ' Only edits to the address column are stored here. Ticking Chon or changing any other
            ' column stays in memory.
            If e.Column Is Nothing OrElse e.Column.FieldName <> "Dia_diem_thi" Then Exit Sub
            Dim dr As DataRow = grvDanhSachPhongThi.GetDataRow(e.RowHandle)
            If dr Is Nothing Then Exit Sub
            ' Saved to the database cell by cell, independent of the save buttons. A Nothing value
            ' is stored as an empty string.
            objDanhSach = New DanhSachThiSinh_Bussines
            objDanhSach.Update_TS_ToChucThi_PhongThi_DiaDiem(dr("ID_phong_thi"), If(e.Value Is Nothing, "", e.Value.ToString))
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Delete takes the focused room, with its candidates, out of the subject's exam (out of the
    ''' list only while the exam is not saved).
    ''' </summary>
    Private Sub grvDanhSachPhongThi_KeyDown(sender As Object, e As KeyEventArgs) Handles grvDanhSachPhongThi.KeyDown
        ' Every other key is left to the grid.
        If e.KeyCode <> Keys.Delete Then Exit Sub
        Try
            Dim dr As DataRow = grvDanhSachPhongThi.GetFocusedDataRow
            If dr Is Nothing Then Exit Sub
            If Thongbao("Bạn có muốn xóa phòng thi " & dr("Ten_phong_thi").ToString & " khỏi môn thi không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            Dim ID_phong_thi As Integer = dr("ID_phong_thi")
            ' Once the exam is saved (ID_thi_ts above 0), the room is removed in the database and
            ' the subject is reloaded. The reload handler ignores its sender and event arguments,
            ' so Nothing is passed.
            If ID_thi_ts > 0 Then
                objDanhSach = New DanhSachThiSinh_Bussines
                objDanhSach.Delete_TS_ToChucThi_GanPhong_TheoPhong(ID_thi_ts, ID_phong_thi)
                cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Else
                ' Before saving, the room and its candidates are removed only from the in-memory
                ' tables. AcceptChanges drops the deleted rows at once, so they vanish from the
                ' grids and later loops never see them.
                dr.Delete()
                mdtDanhSachPhongThi_DotThi.AcceptChanges()
                If mdtDanhSachThiSinh_DotThi IsNot Nothing Then
                    For Each drTS As DataRow In mdtDanhSachThiSinh_DotThi.Select("ID_phong_thi=" & ID_phong_thi)
                        drTS.Delete()
                    Next
                    mdtDanhSachThiSinh_DotThi.AcceptChanges()
                End If
                grvDanhSachThiChon.ViewCaption = "DANH SÁCH THÍ SINH THAM GIA DỰ THI - TỔNG SỐ: " & grvDanhSachThiChon.RowCount
            End If
            ' Marks the key as handled, so the grid does not also act on Delete itself.
            e.Handled = True
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

#Region "Save, update, remove"
    ''' <summary>
    ''' Checks only that a sitting and a subject name are chosen; it does not check whether the
    ''' subject has been organised.
    ''' </summary>
    Private Function ChonMonThi() As Boolean
        If TreeView_TuyenSinh1.Dot_thi <= 0 OrElse cmbID_mon.Text = "" Then
            Thongbao("Bạn hãy chọn môn thi", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Guards the actions that need a saved exam: update, remove, exemptions and supplementary
    ''' placement.
    ''' </summary>
    Private Function ChonToChucThi() As Boolean
        If Not ChonMonThi() Then Return False
        If ID_thi_ts = 0 Then
            Thongbao("Môn thi chưa được tổ chức thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End If
        Return True
    End Function

    ''' <summary>The ticked rooms of the room list, in its order.</summary>
    Private Function PhongChon() As List(Of DataRow)
        Dim lst As New List(Of DataRow)
        If mdtDanhSachPhongThi_DotThi IsNot Nothing Then
            ' Commits a checkbox still being edited, so a tick just made counts as chosen.
            grvDanhSachPhongThi.PostEditor()
            For Each drv As DataRowView In mdtDanhSachPhongThi_DotThi.DefaultView
                ' A DBNull Chon gives an empty string and counts as not ticked.
                If drv("Chon").ToString <> "" AndAlso CBool(drv("Chon")) Then lst.Add(drv.Row)
            Next
        End If
        Return lst
    End Function

    ''' <summary>
    ''' Saves the subject's exam with its details ("Lưu tổ chức thi") and places in it the
    ''' candidates of the ticked rooms.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If Not ChonMonThi() Then Exit Sub
            ' IsNumeric accepts decimals, which CInt below rounds (90.6 becomes 91). A value too
            ' large for Integer passes this check, but CInt then throws and the Catch reports it.
            If Not IsNumeric(txtThoi_gian.Text) Then
                Thongbao("Thời gian thi phải là kiểu số.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim lstPhong As List(Of DataRow) = PhongChon()
            ' At least one ticked room is required, even when the exam already exists and only its
            ' details change.
            If lstPhong.Count = 0 Then
                Thongbao("Bạn hãy chọn phòng thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            objDanhSach = New DanhSachThiSinh_Bussines(mNam_tuyen_sinh, mID_he, mDot_thi, False)
            ' ID_thi_ts 0 means a new exam, so the insert's returned key is kept; it is needed by
            ' the room assignments that follow. Otherwise the existing exam's details are
            ' overwritten.
            If ID_thi_ts = 0 Then
                ID_thi_ts = objDanhSach.Insert_TS_ToChucThi(mNam_tuyen_sinh, mID_he, mDot_thi, ID_mon, dtpNgay_thi.Value.Date, CInt(txtThoi_gian.Text), cmbHinh_thuc_thi.SelectedValue,
                                                            txtThoi_gian_thi_mon.Text, txtCum_thi.Text, txtNgay_du_thi.Text, txtDia_diem_thi.Text)
            Else
                objDanhSach.Update_TS_ToChucThi(ID_thi_ts, dtpNgay_thi.Value.Date, CInt(txtThoi_gian.Text), cmbHinh_thuc_thi.SelectedValue,
                                                txtThoi_gian_thi_mon.Text, txtCum_thi.Text, txtNgay_du_thi.Text, txtDia_diem_thi.Text)
            End If
            Dim n As Integer = 0
            ' Each ticked room is assigned in turn, and the counts the calls return are added up.
            ' For example, rooms placing 25 and 30 candidates report 55.
            For Each dr As DataRow In lstPhong
                n += objDanhSach.Insert_TS_ToChucThi_GanPhong_TheoPhong(ID_thi_ts, dr("ID_phong_thi"))
            Next
            ' Reloads from the database, so the grids now show only the subject's assigned rooms
            ' and candidates, with every room unticked.
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Lưu tổ chức thi thành công. Số thí sinh được xếp: " & n, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Stores the subject exam's date, duration, form and the texts its papers print.</summary>
    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Try
            ' Unlike save, this never creates an exam or assigns rooms; it only rewrites the
            ' stored details of an existing one.
            If Not ChonToChucThi() Then Exit Sub
            If Not IsNumeric(txtThoi_gian.Text) Then
                Thongbao("Thời gian thi phải là kiểu số.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            objDanhSach = New DanhSachThiSinh_Bussines
            objDanhSach.Update_TS_ToChucThi(ID_thi_ts, dtpNgay_thi.Value.Date, CInt(txtThoi_gian.Text), cmbHinh_thuc_thi.SelectedValue,
                                            txtThoi_gian_thi_mon.Text, txtCum_thi.Text, txtNgay_du_thi.Text, txtDia_diem_thi.Text)
            Thongbao("Cập nhật thông tin môn thi thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Removes the subject's exam with its candidates, packets and codes ("Xóa môn thi").</summary>
    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Try
            If Not ChonToChucThi() Then Exit Sub
            If Thongbao("Bạn có muốn xóa tổ chức thi của môn " & cmbID_mon.Text & " không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines
            ' After the delete, the reload finds no exam, which sets ID_thi_ts back to 0 and
            ' empties both grids.
            objDanhSach.Delete_TS_ToChucThi(ID_thi_ts)
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Xóa môn thi thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Stores the language exemptions ticked in the candidate list ("Cập nhật miễn thi NN").</summary>
    Private Sub cmdSave_MT_Click(sender As Object, e As EventArgs) Handles cmdSave_MT.Click
        Try
            If Not ChonToChucThi() Then Exit Sub
            ' Commits a checkbox still being edited, so the last tick is included.
            grvDanhSachThiChon.PostEditor()
            objDanhSach = New DanhSachThiSinh_Bussines
            ' Walks every row of the candidate table, including rows hidden by the room filter, so
            ' every candidate's flag is written. A DBNull flag is sent as False.
            For Each dr As DataRow In mdtDanhSachThiSinh_DotThi.Rows
                objDanhSach.Update_TS_ToChucThi_MienThiNN(dr("ID_thi_TS_chi_tiet"), dr("isMienThiNN").ToString <> "" AndAlso CBool(dr("isMienThiNN")))
            Next
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Cập nhật miễn thi ngoại ngữ thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Places in the subject's exam the candidates added to its rooms since it was saved.</summary>
    Private Sub cmdCapNhatDSThi_Click(sender As Object, e As EventArgs) Handles cmdCapNhatDSThi.Click
        Try
            If Not ChonToChucThi() Then Exit Sub
            objDanhSach = New DanhSachThiSinh_Bussines
            ' The business layer decides which candidates count as new. The returned count is
            ' shown to the user.
            Dim n As Integer = objDanhSach.Insert_TS_ToChucThi_GanPhong_BoSung(ID_thi_ts)
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            Thongbao("Cập nhật danh sách thi bổ sung thành công. Số thí sinh bổ sung: " & n, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Chooses the signature image the exam cards and notices print.</summary>
    Private Sub cmdSeting_CKS_Click(sender As Object, e As EventArgs) Handles cmdSeting_CKS.Click
        dlgOpenFile.Filter = "Ảnh (*.jpg;*.jpeg;*.png;*.bmp)|*.jpg;*.jpeg;*.png;*.bmp"
        dlgOpenFile.Title = "Chọn ảnh chữ ký số"
        Dim FileName As String = AskOpenFileName(dlgOpenFile)
        ' A cancelled dialog returns an empty name, which leaves the current image unchanged.
        If FileName = "" Then Exit Sub
        imgFileName = FileName
        ' cmdPrint_GDT_HoSo_Click reads this path when it adds the image to each notice row.
        filePath_Img_ChuKySo = imgFileName
        Thongbao("Thiết lập chữ ký số thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Try
            ' RowCount reflects the room filter in force, so an empty filtered view is refused
            ' here too.
            If grcDanhSachThiChon.DataSource Is Nothing OrElse grvDanhSachThiChon.RowCount = 0 Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ExportToExcel(grcDanhSachThiChon)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Printing"
    ''' <summary>
    ''' The chosen rooms for a print: the ticked rooms, with a message when none is ticked. The
    ''' report headings are taken from the heading boxes.
    ''' </summary>
    Private Function PhongIn() As List(Of DataRow)
        ' Returns Nothing rather than an empty list when no room is ticked. Both print helpers
        ' test for Nothing.
        Dim lst As List(Of DataRow) = PhongChon()
        If lst.Count = 0 Then
            Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return Nothing
        End If
        ' Assigned before the caller builds any report, so every report of this print gets the
        ' headings currently typed in the boxes.
        gTieu_de_ten_bo = txtTieu_de_ten_bo.Text
        gTieu_de_ten_truong = txtTieu_de_ten_truong.Text
        Return lst
    End Function

    ''' <summary>The candidates of the given rooms (and of one major when given), in the given order.</summary>
    Private Function ThiSinhIn(ByVal lstPhong As List(Of DataRow), ByVal Sort As String, Optional ByVal Chuyen_nganh As String = Nothing) As DataView
        ' Callers always pass at least one room; an empty list would produce the invalid filter
        ' "ID_phong_thi IN ()".
        Dim ids As New List(Of String)
        For Each dr As DataRow In lstPhong
            ids.Add(dr("ID_phong_thi").ToString)
        Next
        Dim sFilter As String = "ID_phong_thi IN (" & String.Join(",", ids) & ")"
        ' For example, rooms 3 and 7 with major Luật give "ID_phong_thi IN (3,7) AND
        ' Chuyen_nganh='Luật'". Apostrophes in the major are doubled to keep the literal intact.
        If Chuyen_nganh IsNot Nothing Then sFilter &= " AND Chuyen_nganh='" & Chuyen_nganh.Replace("'", "''") & "'"
        ' A new view over the table, so the grid's room filter does not apply. CurrentRows leaves
        ' out rows deleted in memory.
        Return New DataView(mdtDanhSachThiSinh_DotThi, sFilter, Sort, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Collects distinct non-empty majors in the order first met. For example, rows with A, B, A
    ''' and an empty value give "A, B".
    ''' </summary>
    Private Function NganhThi(ByVal dv As DataView) As String
        Dim lst As New List(Of String)
        For Each drv As DataRowView In dv
            Dim s As String = drv("Chuyen_nganh").ToString
            If s <> "" AndAlso Not lst.Contains(s) Then lst.Add(s)
        Next
        Return String.Join(", ", lst)
    End Function

    Private Function TenMonIn() As String
        ' The same checkbox controls both the subject name and the date: unticked, both print
        ' blank.
        Return If(chkPrint_TenMon.Checked, cmbID_mon.Text, "")
    End Function

    Private Function NgayThiIn() As String
        Return If(chkPrint_TenMon.Checked, dtpNgay_thi.Value.ToString("dd/MM/yyyy"), "")
    End Function

    ''' <summary>The foreign-language subject (ID 2): its lists carry the exemption note.</summary>
    Private Function MonNgoaiNgu() As Boolean
        ' ID_mon keeps the value of the subject last loaded by cmbID_mon_SelectedIndexChanged.
        Return ID_mon = 2
    End Function

    ''' <summary>Prints one report per chosen room, made by the given maker from the room's candidates.</summary>
    Private Sub InTheoPhong(ByVal Sort As String, ByVal TachNganh As Boolean, ByVal Make As Func(Of DataView, DataRow, String, XtraReport))
        Try
            Dim lstPhong As List(Of DataRow) = PhongIn()
            If lstPhong Is Nothing Then Exit Sub
            For Each drPhong As DataRow In lstPhong
                Dim dvPhong As DataView = ThiSinhIn(New List(Of DataRow) From {drPhong}, Sort)
                ' A ticked room with no candidates is skipped without a message.
                If dvPhong.Count = 0 Then Continue For
                If TachNganh Then
                    ' Splits the joined majors back into single names, and each gets its own
                    ' report holding only that major's candidates. A room whose candidates all
                    ' have an empty major yields no names and prints nothing in this mode.
                    For Each Nganh As String In NganhThi(dvPhong).Split(New String() {", "}, StringSplitOptions.RemoveEmptyEntries)
                        PrintXtraReport(Make(ThiSinhIn(New List(Of DataRow) From {drPhong}, Sort, Nganh), drPhong, Nganh), False)
                    Next
                Else
                    ' Otherwise one report per room, whose major text lists every major in the
                    ' room.
                    PrintXtraReport(Make(dvPhong, drPhong, NganhThi(dvPhong)), False)
                End If
            Next
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Prints one report with the candidates of every chosen room.</summary>
    Private Sub InGop(ByVal Sort As String, ByVal Make As Func(Of DataView, List(Of DataRow), XtraReport))
        Try
            Dim lstPhong As List(Of DataRow) = PhongIn()
            If lstPhong Is Nothing Then Exit Sub
            Dim dv As DataView = ThiSinhIn(lstPhong, Sort)
            ' Unlike the per-room prints, this one reports when the ticked rooms have no
            ' candidates at all.
            If dv.Count = 0 Then
                Thongbao("Không có thí sinh trong các phòng thi đã chọn.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            PrintXtraReport(Make(dv, lstPhong), False)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Names of the ticked rooms in list order, for example "P1, P2".
    ''' </summary>
    Private Function TenPhong(ByVal lstPhong As List(Of DataRow)) As String
        Dim lst As New List(Of String)
        For Each dr As DataRow In lstPhong
            lst.Add(dr("Ten_phong_thi").ToString)
        Next
        Return String.Join(", ", lst)
    End Function

    ' Room lists (danh sách phòng thi).
    Private Sub cmdPrintPhongThi_Click(sender As Object, e As EventArgs) Handles cmdPrintPhongThi.Click
        ' One list per ticked room, sorted by candidate number. Each room prints its own exam
        ' address.
        InTheoPhong("So_bao_danh", False, Function(dv, p, Nganh) New rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong(dv, "DANH SÁCH THÍ SINH DỰ THI", p("Ten_phong_thi").ToString,
                    p("Dia_diem_thi").ToString, TenMonIn(), NgayThiIn(), dv.Count, MonNgoaiNgu(), Nganh))
    End Sub

    Private Sub cmdPrint_All1_Click(sender As Object, e As EventArgs) Handles cmdPrint_All1.Click
        InTheoPhong("So_bao_danh", False, Function(dv, p, Nganh) New rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong1(dv, "DANH SÁCH THÍ SINH DỰ THI", p("Ten_phong_thi").ToString,
                    p("Dia_diem_thi").ToString, TenMonIn(), NgayThiIn(), dv.Count, MonNgoaiNgu(), Nganh))
    End Sub

    Private Sub cmdPrint_All3_Click(sender As Object, e As EventArgs) Handles cmdPrint_All3.Click
        ' One combined list sorted by room and then candidate number. The address comes from the
        ' form's address box, not from the rooms.
        InGop("Ten_phong_thi,So_bao_danh", Function(dv, lst) New rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong3(dv, "DANH SÁCH THÍ SINH DỰ THI", TenPhong(lst),
              txtDia_diem_thi.Text, TenMonIn(), NgayThiIn(), dv.Count, MonNgoaiNgu(), NganhThi(dv)))
    End Sub

    Private Sub cmdPrint_All4_Ky_Click(sender As Object, e As EventArgs) Handles cmdPrint_All4_Ky.Click
        ' Same combined list, without the majors line.
        InGop("Ten_phong_thi,So_bao_danh", Function(dv, lst) New rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong4(dv, "DANH SÁCH THÍ SINH DỰ THI", TenPhong(lst),
              txtDia_diem_thi.Text, TenMonIn(), NgayThiIn(), dv.Count, MonNgoaiNgu()))
    End Sub

    ' Collection lists (danh sách thu bài).
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Try
            ' Prints for the focused room rather than the ticked ones. The subject and date print
            ' whether or not chkPrint_TenMon is ticked, and a room with no candidates still
            ' prints.
            Dim drPhong As DataRow = grvDanhSachPhongThi.GetFocusedDataRow
            If drPhong Is Nothing OrElse mdtDanhSachThiSinh_DotThi Is Nothing Then
                Thongbao("Bạn hãy chọn phòng thi để In danh sách.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            gTieu_de_ten_bo = txtTieu_de_ten_bo.Text
            gTieu_de_ten_truong = txtTieu_de_ten_truong.Text
            Dim dv As DataView = ThiSinhIn(New List(Of DataRow) From {drPhong}, "So_bao_danh")
            PrintXtraReport(New rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_ThuBai(dv, "DANH SÁCH THU BÀI THI", drPhong("Ten_phong_thi").ToString, cmbID_mon.Text,
                                                                              NganhThi(dv), dtpNgay_thi.Value.ToString("dd/MM/yyyy"), "", "", MonNgoaiNgu()), False)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintThu_All_Click(sender As Object, e As EventArgs) Handles cmdPrintThu_All.Click
        ' chkTachNganh decides whether each room is split into one list per major.
        InTheoPhong("So_bao_danh", chkTachNganh.Checked, Function(dv, p, Nganh) New rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_ThuBai(dv, "DANH SÁCH THU BÀI THI", p("Ten_phong_thi").ToString,
                    cmbID_mon.Text, Nganh, dtpNgay_thi.Value.ToString("dd/MM/yyyy"), "", "", MonNgoaiNgu()))
    End Sub

    Private Sub cmdPrint_All_Click(sender As Object, e As EventArgs) Handles cmdPrint_All.Click
        ' The room name also goes into the title of each list.
        InTheoPhong("So_bao_danh", chkTachNganh.Checked, Function(dv, p, Nganh) New rpt_ALTELOR_VHVL_MARK_ToChucThi_DanhSachPhong_ThuBai(dv, "DANH SÁCH THU BÀI THI - PHÒNG " & p("Ten_phong_thi").ToString,
                    p("Ten_phong_thi").ToString, cmbID_mon.Text, Nganh, dtpNgay_thi.Value.ToString("dd/MM/yyyy"), "", "", MonNgoaiNgu()))
    End Sub

    Private Sub cmdPrint_ThuBai_TachNganh_Click(sender As Object, e As EventArgs) Handles cmdPrint_ThuBai_TachNganh.Click
        ' Always split by major, whatever chkTachNganh shows.
        InTheoPhong("So_bao_danh", True, Function(dv, p, Nganh) New rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_ThuBai(dv, "DANH SÁCH THU BÀI THI", p("Ten_phong_thi").ToString,
                    cmbID_mon.Text, Nganh, dtpNgay_thi.Value.ToString("dd/MM/yyyy"), "", "", MonNgoaiNgu()))
    End Sub

    ' Corrections (danh sách sửa chữa).
    Private Sub cmdPrintSua_All_Click(sender As Object, e As EventArgs) Handles cmdPrintSua_All.Click
        ' The candidate count is passed as text.
        InTheoPhong("So_bao_danh", chkTachNganh.Checked, Function(dv, p, Nganh) New rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_SuaChua(dv, "DANH SÁCH ĐIỀU CHỈNH THÔNG TIN THÍ SINH", p("Ten_phong_thi").ToString,
                    cmbID_mon.Text, Nganh, dtpNgay_thi.Value.ToString("dd/MM/yyyy"), dv.Count.ToString, "", MonNgoaiNgu()))
    End Sub

    ' Photo sheets.
    Private Sub cmdPrint_DT_Anh_Click(sender As Object, e As EventArgs) Handles cmdPrint_DT_Anh.Click
        ' One photo sheet per ticked room, in candidate-number order.
        InTheoPhong("So_bao_danh", False, Function(dv, p, Nganh) New rpt_ALTELOR_VHVL_PhieuAnhDuThi(dv, "PHIẾU ẢNH DỰ THI", "Phòng thi: " & p("Ten_phong_thi").ToString))
    End Sub

    Private Sub cmdPrint_LenAnh_Click(sender As Object, e As EventArgs) Handles cmdPrint_LenAnh.Click
        InTheoPhong("So_bao_danh", False, Function(dv, p, Nganh) New rptPhieuAnhDuThi_TORSATRA(dv, "DANH SÁCH ẢNH THÍ SINH - PHÒNG " & p("Ten_phong_thi").ToString, TenMonIn()))
    End Sub

    ' Exam cards (thẻ dự thi).
    Private Sub cmdPrint_TheDT_Click(sender As Object, e As EventArgs) Handles cmdPrint_TheDT.Click
        ' All ticked rooms go into one card report, ordered by room and then candidate number.
        InGop("Ten_phong_thi,So_bao_danh", Function(dv, lst) New rptTheDuThi_TORSATRA(dv))
    End Sub

    Private Sub cmdPrint_TheDT_NhieuP_Click(sender As Object, e As EventArgs) Handles cmdPrint_TheDT_NhieuP.Click
        ' Sorted by candidate number alone, so cards from different rooms are interleaved.
        InGop("So_bao_danh", Function(dv, lst) New rptTheDuThi_PRITERA(dv, txtTieu_de_ten_bo.Text, txtTieu_de_ten_truong.Text))
    End Sub

    Private Sub cmdPrint_TheDT_Nhieu_Click(sender As Object, e As EventArgs) Handles cmdPrint_TheDT_Nhieu.Click
        ' Sorted by Ma_ho_so, with the date and address texts typed on the form.
        InGop("Ma_ho_so", Function(dv, lst) New rptTheDuThi_TORSATRA_SDH(dv, "", txtNgay_du_thi.Text, txtDia_diem_thi.Text))
    End Sub

    Private Sub cmdTheDuThiMN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTheDuThiMN.ItemClick
        InGop("Ten_phong_thi,So_bao_danh", Function(dv, lst) New rpt_ALTELOR_TheDuThi(dv, "", txtNgay_du_thi.Text, txtDia_diem_thi.Text))
    End Sub

    ' Exam notices (giấy báo dự thi).
    Private Function ThuTuGiayBao() As String
        ' Ticking chkInGB_TheoMHS orders the notices by Ma_ho_so; otherwise they follow room and
        ' then candidate number.
        Return If(chkInGB_TheoMHS.Checked, "Ma_ho_so", "Ten_phong_thi,So_bao_danh")
    End Function

    Private Sub cmdPrint_GiayBaoDT_Click(sender As Object, e As EventArgs) Handles cmdPrint_GiayBaoDT.Click
        InGop(ThuTuGiayBao(), Function(dv, lst) New rptGiayBaoDuThi_TORSATRA(dv, "GIẤY BÁO DỰ THI", txtNgay_du_thi.Text))
    End Sub

    Private Sub cmdPrint_GDT_HoSo_Click(sender As Object, e As EventArgs) Handles cmdPrint_GDT_HoSo.Click
        InGop("Ma_ho_so", Function(dv, lst)
                              ' The notice prints the signature image from each row.
                              Dim dt As DataTable = dv.ToTable
                              dt.Columns.Add("filePath_ChuKySo", GetType(String))
                              For Each dr As DataRow In dt.Rows
                                  ' Every row gets the same path, the one last chosen with
                                  ' cmdSeting_CKS_Click.
                                  dr("filePath_ChuKySo") = filePath_Img_ChuKySo
                              Next
                              Return New rpt_ALTELOR_VHVL_GiayBaoDuThi(dt.DefaultView, dvMon_thi, "GIẤY BÁO DỰ THI", txtNgay_du_thi.Text, txtDia_diem_thi.Text, txtCum_thi.Text)
                          End Function)
    End Sub

    Private Sub cmdTheDuThiM_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTheDuThiM.ItemClick
        ' Uses the same order rule as the other notices, with headings taken from the two heading
        ' boxes.
        InGop(ThuTuGiayBao(), Function(dv, lst) New rptGiayBaoDuThi_PRITERA_DH_M(dv, txtTieu_de_ten_bo.Text, txtTieu_de_ten_truong.Text, ""))
    End Sub

    Private Sub cmdTheDuThiN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTheDuThiN.ItemClick
        InGop(ThuTuGiayBao(), Function(dv, lst) New rptGiayBaoDuThi_PRITERA_DH_N(dv, txtTieu_de_ten_bo.Text, txtTieu_de_ten_truong.Text, ""))
    End Sub

    Private Sub cmdTheDuThiT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTheDuThiT.ItemClick
        InGop(ThuTuGiayBao(), Function(dv, lst) New rptGiayBaoDuThi_PRITERA_DH_T(dv, txtTieu_de_ten_bo.Text, txtTieu_de_ten_truong.Text, ""))
    End Sub
#End Region

End Class
