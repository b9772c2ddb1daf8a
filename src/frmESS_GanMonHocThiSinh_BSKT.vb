' Assigns extra-exam subjects to candidates. Picking an intake in the tree loads its eligible
' candidates. Focusing a candidate fills one grid with the subjects they lack and another with the
' subjects they already have. The add and delete buttons apply every ticked subject to every
' ticked candidate, then reload both subject grids.
Imports ESS.Bussines
Public Class frmESS_GanMonHocThiSinh_BSKT
    ''' <summary>
    ''' Stays False until the tree has been filled on Load.
    ''' </summary>
    Dim Loader As Boolean = False
    Private Sub frmESS_GanMonHocThiSinh_BSKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TreeView_TuyenSinh1.HienThi_ESSTreeView_TuyenSinh()
        Loader = True
    End Sub

    Private Sub TreeView_TuyenSinh1_Selected() Handles TreeView_TuyenSinh1.TreeNodeSelected_
        ' Ignores selection events raised while the tree is still being filled, so no candidate
        ' query runs before Load ends.
        If Loader = True Then
            ' A non-positive intake ID leaves the candidate grid showing its previous contents.
            If TreeView_TuyenSinh1.ID_dot_tuyen > 0 Then
                Dim clsBLL As New DanhSachThiSinh_Bussines(TreeView_TuyenSinh1.ID_dot_tuyen)
                Dim dt As DataTable = clsBLL.DanhSachThiSinh_DuDieuKienDuThi_TheoDotTuyen
                grcDanhSachThiSinh.DataSource = dt
            End If
        End If

    End Sub
    ''' <summary>
    ''' Both subject queries add a Chon bit column, set to 0, which the user ticks. The add and
    ''' delete handlers also call this method to refresh the grids.
    ''' </summary>
    Private Sub grvDanhSachThiSinh_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvDanhSachThiSinh.FocusedRowChanged
        Try
            Dim iID_ThiSinh As Integer = grvDanhSachThiSinh.GetFocusedRowCellValue("ID_thi_sinh")
            ' An ID of zero or less leaves both subject grids as they were. A value that cannot be
            ' converted throws, and the catch then clears both grids.
            If iID_ThiSinh > 0 Then
                ' Subjects with an empty Ky_hieu are never offered.
                Dim strSQL As String = String.Format("SELECT CONVERT(BIT,0) Chon, * FROM dmMonHoc a WHERE Ky_hieu <> '' AND ID_mon NOT IN (SELECT ID_mon FROM BSKT_ThiSinhMonHoc WHERE ID_thi_sinh = {0}) ORDER BY Ten_mon", iID_ThiSinh)
                Dim dtMonHocs As DataTable = ESSConnect.Connect.SelectTable(strSQL)
                grcDanhSachMon.DataSource = dtMonHocs
                strSQL = String.Format("SELECT CONVERT(BIT,0) Chon, b.*, a.*, ID_thi_sinh FROM dmMonHoc a JOIN BSKT_ThiSinhMonHoc b ON a.ID_mon = b.ID_mon WHERE b.ID_thi_sinh = {0} ORDER BY Ten_mon", iID_ThiSinh)
                Dim dtMonHocThiSinh As DataTable = ESSConnect.Connect.SelectTable(strSQL)
                grcDanhSachMonChon.DataSource = dtMonHocThiSinh
            End If
        Catch ex As Exception
            grcDanhSachMon.DataSource = Nothing
            grcDanhSachMonChon.DataSource = Nothing
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Runs one statement per ticked candidate and ticked subject pair, so 2 candidates and 3
    ''' subjects give 6 statements.
    ''' </summary>
    Private Sub cmdThem_Click(sender As Object, e As EventArgs) Handles cmdThem.Click
        Try
            Dim vw_DanhSachThiSinh As DataView = grvDanhSachThiSinh.DataSource
            Dim vw_DanhSachMon As DataView = grvDanhSachMon.DataSource
            For iRow As Integer = 0 To vw_DanhSachThiSinh.Count - 1
                If vw_DanhSachThiSinh(iRow)("Chon") Then
                    For DanhSachMon As Integer = 0 To vw_DanhSachMon.Count - 1
                        If vw_DanhSachMon(DanhSachMon)("Chon") Then
                            ' IF NOT EXISTS skips pairs that are already assigned, so repeated
                            ' clicks add no duplicate rows. So_hoc_trinh is stored as So_tin_chi.
                            ' Quotes in the user name are doubled.
                            Dim strSQL As String = String.Format("IF NOT EXISTS (SELECT * FROM BSKT_ThiSinhMonHoc WHERE ID_mon = {0} AND ID_thi_sinh = {1})", vw_DanhSachMon(DanhSachMon)("ID_mon"), vw_DanhSachThiSinh(iRow)("ID_thi_sinh")) & vbNewLine &
                                   "BEGIN" & vbNewLine &
                                   String.Format("INSERT INTO BSKT_ThiSinhMonHoc (ID_thi_sinh, ID_mon, So_tin_chi, Ly_thuyet, Thuc_hanh, UserCreate) VALUES ({0},{1},{2},{3},{4},N'{5}')", vw_DanhSachThiSinh(iRow)("ID_thi_sinh"), vw_DanhSachMon(DanhSachMon)("ID_mon"), vw_DanhSachMon(DanhSachMon)("So_hoc_trinh"), vw_DanhSachMon(DanhSachMon)("Ly_thuyet"), vw_DanhSachMon(DanhSachMon)("Thuc_hanh"), Replace(gobjUser.UserName, "'", "''")) & vbNewLine &
                                   "END"
                            ' Each statement runs on its own, so an error partway keeps the rows
                            ' already inserted, and the catch only shows the message.
                            ESSConnect.Connect.Execute(strSQL)
                        End If
                    Next
                End If
            Next
            Thongbao("Thêm dữ liệu thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            grvDanhSachThiSinh_FocusedRowChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' The ticked subjects come from the assigned grid of the focused candidate, but each ticked
    ''' candidate gets a delete for them. A candidate without that subject simply matches no row.
    ''' </summary>
    Private Sub cmdXoa_Click(sender As Object, e As EventArgs) Handles cmdXoa.Click
        Try
            Dim vw_DanhSachThiSinh As DataView = grvDanhSachThiSinh.DataSource
            Dim vw_DanhSachMon As DataView = grvDanhSachMonChon.DataSource
            For iRow As Integer = 0 To vw_DanhSachThiSinh.Count - 1
                If vw_DanhSachThiSinh(iRow)("Chon") Then
                    For DanhSachMon As Integer = 0 To vw_DanhSachMon.Count - 1
                        If vw_DanhSachMon(DanhSachMon)("Chon") Then
                            Dim strSQL As String = String.Format("DELETE FROM BSKT_ThiSinhMonHoc WHERE ID_thi_sinh = {0} AND ID_mon = {1}", vw_DanhSachThiSinh(iRow)("ID_thi_sinh"), vw_DanhSachMon(DanhSachMon)("ID_mon"))

                            ESSConnect.Connect.Execute(strSQL)
                        End If
                    Next
                End If
            Next
            Thongbao("Xóa dữ liệu thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Reloads both subject grids for the focused candidate after the deletes.
            grvDanhSachThiSinh_FocusedRowChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
End Class
