Imports ESS.Bussines

''' <summary>
''' Schedules the sessions of the round's BSKT classes by list: for the chosen week (and major) it lists each
''' class's sessions and lets the user set the day, first period, room and teacher of each, then saves them
''' (BSKT_Sukiens) through the timetable it was given.
''' </summary>
Public Class frmXepLichThuCong_New_List
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are built in code. The constructor lays them out.
    ''' </summary>
    Friend WithEvents ToolStrip1 As New ToolStrip With {.Name = "ToolStrip1", .GripStyle = ToolStripGripStyle.Hidden}
    Friend WithEvents btnLuu As New ToolStripButton With {.Name = "btnLuu", .Text = "Lưu"}
    Friend WithEvents btnThoat As New ToolStripButton With {.Name = "btnThoat", .Text = "Thoát"}
    Friend WithEvents cmbTuan As New ComboBox With {.Name = "cmbTuan", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(60, 6), .Size = New Size(260, 25)}
    Friend WithEvents cmbID_chuyen_nganh As New ComboBox With {.Name = "cmbID_chuyen_nganh", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(440, 6), .Size = New Size(300, 25)}
    ''' <summary>
    ''' With AutoGenerateColumns off, only the columns TaoCot adds appear, whatever columns
    ''' LoadSuKien returns.
    ''' </summary>
    Friend WithEvents grdSuKien As New DataGridView With {.Name = "grdSuKien", .Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False,
                                                           .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.CellSelect}

    ''' <summary>
    ''' Edits reach mTKB through SetSuKien and are written to storage only by its SaveChanges.
    ''' </summary>
    Private mTKB As ThoiKhoaBieu_OISP
    Private mdtChuyen_nganh As DataTable
    Private mkhMonCT As KehoachMonChiTiet_BLL
    ''' <summary>
    ''' After each load, the current cell is placed on the session with this ID.
    ''' </summary>
    Private mID_sk As Integer
    Private mID_lop_bskt As Integer
    ''' <summary>
    ''' The table from the first load is kept for the life of the form. Later loads merge their rows
    ''' into it.
    ''' </summary>
    Private mdtSuKien As DataTable
    ''' <summary>
    ''' While mLoader is False, TaiDuLieu does nothing. This covers the SelectedIndexChanged events
    ''' fired while the combos are filled and set during Load.
    ''' </summary>
    Private mLoader As Boolean = False

    Public Property ID_dot_tuyen As Integer
    Public Property Nam_hoc As String = ""
    Public Property Tuan_thu As Integer
    Public Property Tuan_bat_dau_ky As Integer
    Public Property Tuan_ket_thuc_ky As Integer
    Public Property Ngay_bat_dau_dot As Date
    Public Property Ngay_ket_thuc_dot As Date
    Public Property ID_bms As String = ""
    Public Property ID_khoas As String = ""
    ''' <summary>The user may change the timetable (else the list is read-only).</summary>
    Public Property Quyen As Boolean = True

    ''' <summary>
    ''' bllTKB: the round's timetable; dtChuyen_nganh: the majors to filter by; khMonCT: the round's plan;
    ''' ID_sk: a session to start on (0: none); ID_lop_bskt: a class to list alone (0: every class). Thu, Tiet,
    ''' ID_phong, ID_cb and Ten_lop are not used by the list: each session's stored values show.
    ''' </summary>
    Public Sub New(ByVal bllTKB As ThoiKhoaBieu_OISP, ByVal dtChuyen_nganh As DataTable, ByVal khMonCT As KehoachMonChiTiet_BLL, ByVal ID_sk As Integer,
                   ByVal ID_lop_bskt As Integer, ByVal Thu As Integer, ByVal Tiet As Integer, ByVal ID_phong As Integer, ByVal ID_cb As Integer, ByVal Ten_lop As String)
        ' Without a timetable, with a round id of 0, or without a plan, the constructor throws, so
        ' the form is never created.
        If bllTKB Is Nothing OrElse bllTKB.ID_dot_tuyen = 0 OrElse khMonCT Is Nothing Then Throw New Exception("Vui lòng chọn đợt tuyển sinh")
        mTKB = bllTKB
        mdtChuyen_nganh = dtChuyen_nganh
        mkhMonCT = khMonCT
        mID_sk = ID_sk
        mID_lop_bskt = ID_lop_bskt
        Me.Name = "frmXepLichThuCong_New_List"
        Me.Text = "XẾP LỊCH HỌC THEO DANH SÁCH"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(1100, 600)
        Me.Font = New Font("Times New Roman", 10.0!)
        ToolStrip1.Items.AddRange(New ToolStripItem() {btnLuu, btnThoat})
        Dim pn As New Panel With {.Dock = DockStyle.Top, .Height = 36}
        pn.Controls.Add(New Label With {.Text = "Tuần", .AutoSize = True, .Location = New Point(10, 10)})
        pn.Controls.Add(New Label With {.Text = "Chuyên ngành", .AutoSize = True, .Location = New Point(340, 10)})
        pn.Controls.AddRange(New Control() {cmbTuan, cmbID_chuyen_nganh})
        ' WinForms docks the last-added control first. Adding the Fill grid before the panel and
        ' the tool strip puts the strip at the top, the panel below it, and lets the grid take
        ' what is left.
        Me.Controls.Add(grdSuKien)
        Me.Controls.Add(pn)
        Me.Controls.Add(ToolStrip1)
    End Sub

    Private Sub frmXepLichThuCong_New_List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The weeks of the round's plan within the term's weeks, shown with their dates.
        Dim dtTuan As New DataTable
        ' Week 0 stands for all weeks.
        dtTuan.Columns.Add("Tuan_thu", GetType(Integer))
        dtTuan.Columns.Add("Ten_tuan", GetType(String))
        dtTuan.Rows.Add(0, "(Tất cả các tuần)")
        Dim khTuan As New KeHoachTuan_BLL(mkhMonCT.ID_kh)
        For i As Integer = 0 To khTuan.Count - 1
            Dim w = khTuan.KeHoachTuan(i)
            ' A term bound of 0 means no limit. With term weeks 5 to 20, weeks 3 and 22 of the
            ' plan are left out.
            If (Tuan_bat_dau_ky > 0 AndAlso w.Tuan_thu < Tuan_bat_dau_ky) OrElse (Tuan_ket_thuc_ky > 0 AndAlso w.Tuan_thu > Tuan_ket_thuc_ky) Then Continue For
            dtTuan.Rows.Add(w.Tuan_thu, "Tuần " & w.Tuan_thu & " (" & w.Tu_ngay.ToString("dd/MM/yyyy") & " - " & w.Den_ngay.ToString("dd/MM/yyyy") & ")")
        Next
        FillCombo(cmbTuan, dtTuan)
        Dim dtCN As New DataTable
        dtCN.Columns.Add("ID_chuyen_nganh", GetType(Integer))
        dtCN.Columns.Add("Chuyen_nganh", GetType(String))
        dtCN.Rows.Add(0, "(Tất cả chuyên ngành)")
        If mdtChuyen_nganh IsNot Nothing Then
            For Each dr As DataRow In mdtChuyen_nganh.Rows
                dtCN.Rows.Add(dr("ID_chuyen_nganh"), dr("Chuyen_nganh"))
            Next
        End If
        FillCombo(cmbID_chuyen_nganh, dtCN)
        TaoCot()
        ' The week the form was opened with is chosen. If that week is not in the list, the
        ' fallback is index 0, all weeks.
        cmbTuan.SelectedValue = Tuan_thu
        If cmbTuan.SelectedIndex < 0 Then cmbTuan.SelectedIndex = 0
        ' Without Quyen, the grid is read-only and saving is disabled.
        grdSuKien.ReadOnly = Not Quyen
        btnLuu.Enabled = Quyen
        ' mLoader is set only after the combos and columns exist, and the first load follows at
        ' once.
        mLoader = True
        TaiDuLieu()
    End Sub

    Private Sub TaoCot()
        grdSuKien.Columns.Clear()
        grdSuKien.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Ten_mon", .DataPropertyName = "Ten_mon", .HeaderText = "Học phần", .Width = 200, .ReadOnly = True})
        grdSuKien.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Ten_lop_bskt", .DataPropertyName = "Ten_lop_bskt", .HeaderText = "Lớp", .Width = 140, .ReadOnly = True})
        grdSuKien.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Tu_tuan", .DataPropertyName = "Tu_tuan", .HeaderText = "Từ tuần", .Width = 60, .ReadOnly = True})
        grdSuKien.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Den_tuan", .DataPropertyName = "Den_tuan", .HeaderText = "Đến tuần", .Width = 60, .ReadOnly = True})
        grdSuKien.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "So_tiet", .DataPropertyName = "So_tiet", .HeaderText = "Số tiết", .Width = 55, .ReadOnly = True})
        Dim dtThu As New DataTable
        dtThu.Columns.Add("Thu", GetType(Integer)) : dtThu.Columns.Add("Ten", GetType(String))
        ' The -1 row lets an unscheduled session show as "(chưa xếp)". GiuThayDoi writes -1 for a
        ' null day or period, which matches this row.
        dtThu.Rows.Add(-1, "(chưa xếp)")
        For t As Integer = 0 To 6
            dtThu.Rows.Add(t, ThoiKhoaBieu_OISP.ThuText(t))
        Next
        grdSuKien.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "Thu", .DataPropertyName = "Thu", .HeaderText = "Thứ", .Width = 100, .DataSource = dtThu, .ValueMember = "Thu", .DisplayMember = "Ten"})
        Dim dtTiet As New DataTable
        dtTiet.Columns.Add("Tiet", GetType(Integer)) : dtTiet.Columns.Add("Ten", GetType(String))
        dtTiet.Rows.Add(-1, "(chưa xếp)")
        ' Periods are stored from 0 and shown from 1: value 0 is "Tiết 1" and value 14 is "Tiết
        ' 15".
        For t As Integer = 0 To 14
            dtTiet.Rows.Add(t, "Tiết " & (t + 1))
        Next
        grdSuKien.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "Tiet", .DataPropertyName = "Tiet", .HeaderText = "Tiết bắt đầu", .Width = 100, .DataSource = dtTiet, .ValueMember = "Tiet", .DisplayMember = "Ten"})
        ' Rooms and teachers are read once, when the columns are built. Stored ids missing from
        ' these lists raise DataError, which is handled below.
        Dim dtPhong As DataTable = ESSConnect.Connect.SelectTable("SELECT ID_phong, So_phong FROM dmPhongHoc ORDER BY So_phong")
        grdSuKien.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "ID_phong", .DataPropertyName = "ID_phong", .HeaderText = "Phòng", .Width = 110, .DataSource = dtPhong, .ValueMember = "ID_phong", .DisplayMember = "So_phong"})
        Dim dtGV As DataTable = ESSConnect.Connect.SelectTable("SELECT ID_cb, Ho_ten FROM PLAN_GiaoVien ORDER BY Ho_ten")
        grdSuKien.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "ID_cb", .DataPropertyName = "ID_cb", .HeaderText = "Giáo viên", .Width = 200, .DataSource = dtGV, .ValueMember = "ID_cb", .DisplayMember = "Ho_ten"})
    End Sub

    ''' <summary>Lists the sessions of the chosen week and major (kept changes of other weeks stay kept).</summary>
    Private Sub TaiDuLieu()
        If Not mLoader Then Exit Sub
        ' A selection that is not numeric counts as 0, meaning all weeks. The major is passed as a
        ' string, with "0" meaning all majors.
        Dim Tuan As Integer = If(IsNumeric(cmbTuan.SelectedValue), CInt(cmbTuan.SelectedValue), 0)
        Dim ID_cn As String = If(IsNumeric(cmbID_chuyen_nganh.SelectedValue), cmbID_chuyen_nganh.SelectedValue.ToString(), "0")
        Dim dt As DataTable = mTKB.LoadSuKien(Tuan, ID_cn)
        If mdtSuKien Is Nothing Then
            mdtSuKien = dt
            ' The class filter is set once on the kept table's view, so it still applies after
            ' later merges.
            If mID_lop_bskt > 0 Then mdtSuKien.DefaultView.RowFilter = "ID_lop_bskt = " & mID_lop_bskt
            grdSuKien.DataSource = mdtSuKien.DefaultView
        Else
            ' The list keeps its table (rebinding it while a cell is current fails under Mono): its rows are replaced.
            mdtSuKien.Clear()
            mdtSuKien.Merge(dt)
            ' AcceptChanges marks the merged rows Unchanged, so GiuThayDoi hands over only edits
            ' made after this load.
            mdtSuKien.AcceptChanges()
        End If
        ' The week's dates come from mTKB, so they are shown only when the chosen week is the one
        ' the form was opened with.
        If Tuan = Tuan_thu AndAlso Tuan > 0 Then
            Me.Text = "XẾP LỊCH HỌC THEO DANH SÁCH - TUẦN " & Tuan & " (" & mTKB.Ngay_bat_dau_tuan.ToString("dd/MM/yyyy") & " - " & mTKB.Ngay_ket_thuc_tuan.ToString("dd/MM/yyyy") & ")"
        Else
            Me.Text = "XẾP LỊCH HỌC THEO DANH SÁCH"
        End If
        If mID_sk > 0 Then
            For Each row As DataGridViewRow In grdSuKien.Rows
                ' All rows are walked. If the session is not listed, the current cell stays where
                ' it was.
                If CInt(CType(row.DataBoundItem, DataRowView)("ID")) = mID_sk Then grdSuKien.CurrentCell = row.Cells("Thu")
            Next
        End If
    End Sub

    Private Sub cmbTuan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTuan.SelectedIndexChanged, cmbID_chuyen_nganh.SelectedIndexChanged
        ' Edits are collected before reloading. Otherwise the Clear in TaiDuLieu would discard
        ' them.
        GiuThayDoi()
        TaiDuLieu()
    End Sub

    ''' <summary>Hands the sessions changed in the list to the timetable, to be saved.</summary>
    Private Sub GiuThayDoi()
        If mdtSuKien Is Nothing Then Exit Sub
        ' EndEdit commits the cell to the grid, and EndCurrentEdit pushes it into the DataRow.
        ' Without both, the last edit would not yet mark its row Modified.
        grdSuKien.EndEdit()
        BindingContext(mdtSuKien.DefaultView).EndCurrentEdit()
        For Each dr As DataRow In mdtSuKien.Rows
            If dr.RowState = DataRowState.Modified Then
                ' A null day or period is sent as -1, unscheduled. Room and teacher are passed as
                ' they are.
                mTKB.SetSuKien(dr("ID"), If(IsDBNull(dr("Thu")), -1, dr("Thu")), If(IsDBNull(dr("Tiet")), -1, dr("Tiet")), dr("ID_phong"), dr("ID_cb"))
            End If
        Next
        ' Accepting the rows stops later calls from handing the same edits over again. The edits
        ' now wait in mTKB until SaveChanges.
        mdtSuKien.AcceptChanges()
    End Sub

    Private Sub btnLuu_Click(sender As Object, e As EventArgs) Handles btnLuu.Click
        Try
            ' The order is collect, save, log, then reload, so the list shows the stored values.
            GiuThayDoi()
            mTKB.SaveChanges(Nam_hoc)
            SaveLog(160157, LoaiSuKien.Sua, gobjUser.UserName & " xếp lịch học theo danh sách đợt ts " & ID_dot_tuyen & " tuần " & cmbTuan.Text)
            TaiDuLieu()
            Thongbao("Lưu thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            ' Only the message is shown. Edits handed to mTKB before the failure remain there.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>A choice made in a list cell goes into the row at once.</summary>
    Private Sub grdSuKien_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdSuKien.EditingControlShowing
        Dim cmb As ComboBox = TryCast(e.Control, ComboBox)
        If cmb Is Nothing Then Exit Sub
        ' The grid reuses one editing combo across cells. Removing the handler before adding it
        ' keeps it attached once, so it does not run several times per choice.
        RemoveHandler cmb.SelectionChangeCommitted, AddressOf ChonGiaTri
        AddHandler cmb.SelectionChangeCommitted, AddressOf ChonGiaTri
    End Sub

    Private Sub ChonGiaTri(sender As Object, e As EventArgs)
        Dim cmb As ComboBox = CType(sender, ComboBox)
        ' Writing the value straight to the cell makes the choice count without leaving the cell.
        ' A choice with no SelectedValue is ignored.
        If grdSuKien.CurrentCell IsNot Nothing AndAlso cmb.SelectedValue IsNot Nothing Then grdSuKien.CurrentCell.Value = cmb.SelectedValue
    End Sub

    ''' <summary>A stored value a list does not hold (a removed room) shows empty rather than failing.</summary>
    Private Sub grdSuKien_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdSuKien.DataError
        ' Suppressing the exception leaves the cell blank.
        e.ThrowException = False
    End Sub
End Class
