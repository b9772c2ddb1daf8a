' Handles room allocation for one exam subject. The subject and group come from the focused row of
' grvDanhSach, using ID_dot_tuyen, Dot_thi, ID_mon and Group, which select that subject's rooms in
' BSKT_DotThi_Phong. Candidates are spread across those rooms as BSKT_DotThi_ThiSinh rows with a
' candidate number (SBD), and the candidates in ticked rooms can be renumbered. The allocation is
' then copied into the BSKT_ToChucThi tables, and that copy can be revoked. The steps must run in
' order: GenToChuThi refuses while any SBD is empty, and isGen on BSKT_DotThi_DuKienMoPhong and on
' the grid row controls whether the copy or the revoke is allowed.
Imports System.Data.SqlClient
Imports ESSData
Imports ESSCommon
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports ESSConnect
Imports C1.Win.C1Report


Partial Public Class frmESS_ToChucThi_PhanPhong_BSKT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the allocation for the focused subject and group from scratch, so it replaces any
    ''' earlier allocation. It takes every candidate with KhongDu_DKDT = 0, clears each room, then
    ''' fills the rooms in turn and writes a prefixed, zero-padded SBD for each candidate.
    ''' </summary>
    Private Sub btnChiaTuDong_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnChiaTuDong.ItemClick
        Try
            If MessageBox.Show("Thao tác này sẽ phân bổ lại tập sinh viên đều lên các phòng của môn và đánh số báo danh", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim sTienTo As String = InputBox("Nhập tiền tố số báo danh", "Nhập tiền tố", "CH32-")
            Dim ID_dot_tuyen As Integer = grvDanhSach.GetFocusedDataRow("ID_dot_tuyen")
            Dim Dot_thi As Integer = grvDanhSach.GetFocusedDataRow("Dot_thi")
            Dim ID_mon As Integer = grvDanhSach.GetFocusedDataRow("ID_mon")
            Dim Group As Integer = grvDanhSach.GetFocusedDataRow("Group")
            ' Pad width for the numeric part of SBD; it is recalculated from the candidate count
            ' once the query has run.
            Dim iChuSoSBD As Integer = 1


            SplashScreenManager.ShowForm(Me, GetType(waitForm), False, False, False)
            SplashScreenManager.Default.SetWaitFormDescription("Đang khởi tạo dữ liệu...")

            ' SBD numbers follow this ranking: the major's Sort_TT, then the major id, then
            ' dbo.getName(Ho_ten), then the full name.
            Dim sOrder As String = "g.Sort_TT, g.ID_chuyen_nganh, dbo.getName(Ho_ten), Ho_ten"

            Dim sSQL As String = String.Format("SELECT a.ID_dot_tuyen, a.ID_mon, c.ID_thi_sinh,c.Ma_ho_so, C.Ngay_sinh, c.Ho_ten  , ROW_NUMBER() OVER (ORDER BY {4}) AS SBD, Convert(bit,0) AS isDa_chia
                                                            FROM BSKT_DotThi_Mon a JOIN  
                                                           dbo.TS_HoSoThiSinh_ChuyenNganh b ON a.ID_chuyen_nganh = b.ID_chuyen_nganh JOIN	
	                                                       dbo.TS_HoSoThiSinh c ON c.ID_thi_sinh = b.ID_thi_sinh AND C.TS_DotTuyenSinh_ID = a.ID_dot_tuyen JOIN
	                                                       dbo.BSKT_Mon d ON d.ID_mon = a.ID_mon AND d.ID_dot_tuyen = a.ID_dot_tuyen JOIN
	                                                       dbo.BSKT_Lop e ON e.ID_mon_bskt = d.ID_mon_bskt JOIN
	                                                       dbo.BSKT_DanhSachLop f ON f.ID_lop_bskt = e.ID_lop_bskt  AND f.ID_thi_sinh = c.ID_thi_sinh JOIN
                                                           dbo.dmChuyenNganh g ON g.ID_chuyen_nganh = b.ID_chuyen_nganh
                                                           WHERE b.KhongDu_DKDT = 0 AND a.ID_dot_tuyen = {0} AND a.Dot_thi = {1} And a.ID_mon = {2} And a.[Group] = {3}", ID_dot_tuyen, Dot_thi, ID_mon, Group, sOrder)

            Dim dtThiSinhMon As DataTable = Connect.SelectTable(sSQL)
            Dim iSoLuongThiSinh As Integer
            iSoLuongThiSinh = dtThiSinhMon.Rows.Count
            ' The width is the number of digits in the candidate count. With 120 candidates it is
            ' 3, so ranking number 7 becomes "007" and, with the default prefix, "CH32-007".
            iChuSoSBD = iSoLuongThiSinh.ToString.Length

            Dim dtPhongThi As DataTable = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " & ID_dot_tuyen & " AND Dot_thi = " & Dot_thi & " And ID_mon = '" & ID_mon & "' AND [Group] = " & Group)

            'Update lại dữ liệu của các phòng
            For Each rw As DataRow In dtPhongThi.Rows
                ' All existing candidate rows of every room are deleted before any insert, so
                ' running this again never leaves duplicates or leftovers from an older
                ' allocation.
                Connect.Execute("DELETE BSKT_DotThi_ThiSinh WHERE ID_dot_thi_phong = " & rw("ID_dot_thi_phong"))
            Next
            ' Rooms are filled in table order, and each takes up to Si_so candidates not yet
            ' placed. The last room has no cap and takes whatever remains. With Si_so 30 in each
            ' of three rooms and 100 candidates, the rooms get 30, 30 and 40.
            For i As Integer = 0 To dtPhongThi.Rows.Count - 1
                Dim si_so As Integer = dtPhongThi.Rows(i)("Si_so")
                Dim isobanghi As Integer = 0 'Bộ đếm bản ghi của phòng này

                ' Each room scans the whole candidate table and skips rows already flagged, so it
                ' continues from where the previous room stopped.
                For j As Integer = 0 To dtThiSinhMon.Rows.Count - 1
                    SplashScreenManager.Default.SetWaitFormDescription(String.Format("Phòng: {0}/{1} Sinh viên: {2}/{3}", {i + 1, dtPhongThi.Rows.Count, j + 1, dtThiSinhMon.Rows.Count}))

                    If i < dtPhongThi.Rows.Count - 1 Then
                        ' The check runs before the insert, so a room that is not last receives
                        ' exactly Si_so candidates; with Si_so 0 it receives none.
                        If isobanghi = si_so Then Exit For 'Đảm bảo không vượt quá sỉ số của phòng
                    End If

                    ' isDa_chia exists only in the in-memory table; the query creates it as bit 0
                    ' for every row.
                    If dtThiSinhMon.Rows(j)("isDa_chia") = False Then
                        'Insert thông tin cuar thí sinh
                        Try
                            ' The number comes from the ROW_NUMBER ranking, not from the
                            ' candidate's position inside the room.
                            Dim sSBD As String = sTienTo & (CInt(dtThiSinhMon.Rows(j)("SBD")).ToString("D" & iChuSoSBD))
                            Connect.Execute("INSERT INTO BSKT_DotThi_ThiSinh(ID_dot_thi_phong,ID_thi_sinh,SBD) VALUES (" & dtPhongThi.Rows(i)("ID_dot_thi_phong") & ",'" & dtThiSinhMon.Rows(j)("ID_thi_sinh") & "','" & sSBD.Replace("'", "''") & "')")
                            dtThiSinhMon.Rows(j)("isDa_chia") = True
                            isobanghi = isobanghi + 1
                        Catch ex As Exception
                            ' In a room that is not last, a failed insert is swallowed: the
                            ' candidate stays unflagged and is tried again in the next room. In
                            ' the last room the error goes to the outer catch, which only shows
                            ' the message, and rows already inserted stay in place.
                            If i = dtPhongThi.Rows.Count - 1 Then Throw
                        End Try
                    End If

                Next
            Next
            SplashScreenManager.CloseForm(False)
            MessageBox.Show("Thành công", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            SplashScreenManager.CloseForm(False)
        End Try

    End Sub

    ''' <summary>
    ''' Renumbers every candidate in the ticked rooms consecutively from a starting number. All new
    ''' numbers are checked against the other rooms first, so nothing is written if any clash is
    ''' found.
    ''' </summary>
    Private Sub btnDanhSoBaoDanh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnDanhSoBaoDanh.ItemClick
        Try
            Dim dtPhongDaChon As DataTable = GetChonGirdView(grvDanhSachPhong)
            Dim dvDanhSachPhong As DataView = grvDanhSachPhong.DataSource
            If dtPhongDaChon.Rows.Count > 0 Then
                ' The InputBox text is converted implicitly to Integer; non-numeric input throws
                ' and ends up in the outer catch.
                Dim iStart As Integer = InputBox("Nhập số bắt đầu", "Nhập số bắt đầu", "1")
                Dim sTienTo As String = InputBox("Nhập tiền tố số báo danh", "Nhập tiền tố", "CH32-")
                Dim iLenSBD As Integer = 1
                Dim isTonTai As Boolean = False
                ' sIDPhong holds the ticked rooms and sTatCaIDPhong holds every room in the grid's
                ' view; both are used as SQL IN lists below.
                Dim sIDPhong As String = GetTableList(dtPhongDaChon, "ID_dot_thi_phong")
                Dim sTatCaIDPhong As String = GetTableList(dvDanhSachPhong.ToTable, "ID_dot_thi_phong")
                'kiểm tra xem số báo danh đã tồn tại trong các phòng còn lại chưa
                'Load bảng TS_HoSoThiSinh
                Dim sSQL As String = " SELECT a.*, b.Ho_ten, b.Ma_ho_so FROM BSKT_DotThi_ThiSinh a JOIN 
 TS_HoSoThiSinh b ON b.ID_thi_sinh = a.ID_thi_sinh JOIN 
 TS_HoSoThiSinh_ChuyenNganh c ON c.ID_thi_sinh = b.ID_thi_sinh AND c.KhongDu_DKDT = 0 
 WHERE a.ID_dot_thi_phong IN (" & sIDPhong & ") 
 ORDER BY a.ID_dot_thi_phong, dbo.getName(b.Ho_ten), b.Ho_ten"
                'end
                Dim dtThiSinh As DataTable = Connect.SelectTable(sSQL)
                ' The width is the digit count of the largest number issued. With 45 candidates
                ' from 1 the last is 45, giving "01" to "45". With 10 candidates from 95 the last
                ' is 104, giving "095" to "104".
                iLenSBD = CInt(CStr(dtThiSinh.Rows.Count - 1 + iStart)).ToString.Length

                For i As Integer = 0 To dtThiSinh.Rows.Count - 1
                    Dim sCheckSBD As String = sTienTo & CInt(CStr(iStart + i)).ToString("D" & iLenSBD)
                    ' Only rooms in the view that are not ticked are searched, because the ticked
                    ' rooms' current numbers are about to be overwritten and cannot clash.
                    isTonTai = Connect.SelectTable(" IF EXISTS(SELECT ID FROM BSKT_DotThi_ThiSinh WHERE SBD = N'" & sCheckSBD.Replace("'", "''") & "' AND ID_dot_thi_phong IN (" & sTatCaIDPhong & ") AND ID_dot_thi_phong NOT IN (" & sIDPhong & ")) 
      BEGIN 
          SELECT 1 
      END 
  ELSE 
      BEGIN 
          SELECT 0 
      END").Rows(0)(0)
                    If isTonTai Then
                        MessageBox.Show("Số báo danh " & sCheckSBD & " đã tồn tại trong các phòng còn lại")
                        Exit Sub
                    End If
                Next
                'Update SBD
                For i As Integer = 0 To dtThiSinh.Rows.Count - 1
                    Dim sNewSBD As String = sTienTo & CInt(CStr(iStart + i)).ToString("D" & iLenSBD)
                    Connect.Execute("UPDATE BSKT_DotThi_ThiSinh SET SBD = N'" & sNewSBD.Replace("'", "''") & "' WHERE ID = " & dtThiSinh.Rows(i)("ID"))
                Next
                MessageBox.Show("Thành công", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Chưa chọn phòng nào")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the focused subject's allocation into the exam-organisation tables. It first checks
    ''' that the copy has not already been made and that every room has a room and a date, then asks
    ''' for confirmation and calls GenToChuThi.
    ''' </summary>
    Private Sub btnGenToChuThi_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnGenToChuThi.ItemClick
        Try
            Dim ID_dot_tuyen As Integer = grvDanhSach.GetFocusedDataRow("ID_dot_tuyen")
            Dim Dot_thi As Integer = grvDanhSach.GetFocusedDataRow("Dot_thi")
            Dim ID_mon As Integer = grvDanhSach.GetFocusedDataRow("ID_mon")
            Dim Group As Integer = grvDanhSach.GetFocusedDataRow("Group")
            ' isGen is set after a successful copy, so a second copy of the same subject is
            ' refused.
            If grvDanhSach.GetFocusedDataRow("isGen") Then
                MessageBox.Show("Môn này đã gen, không thể gen đè", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim dtPhongThi As DataTable = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " & ID_dot_tuyen & " AND Dot_thi = " & Dot_thi & " AND ID_mon = '" & ID_mon & "' AND [Group] = " & [Group])
            'Kiểm tra xem đã xếp phòng cho tất cả các môn hay chưa
            Dim isThieuXepPhong As Boolean = False
            For Each rw As DataRow In dtPhongThi.Rows
                ' The empty-string test runs first so that a DBNull ID_phong is caught before the
                ' numeric comparison with 0.
                If rw("ID_phong").ToString = "" Then
                    isThieuXepPhong = True
                    Exit For
                Else
                    If rw("ID_phong") = 0 Then
                        isThieuXepPhong = True
                        Exit For
                    End If
                End If
                ' Ngay_thi must be readable as a date; the first room that fails any check stops
                ' the loop and blocks the copy.
                If Not IsDate(rw("Ngay_thi").ToString) Then
                    isThieuXepPhong = True
                    Exit For
                End If
            Next
            If isThieuXepPhong Then
                MessageBox.Show("Các phòng thi chưa xếp phòng, và ngày thi, chưa thể thực hiện gen", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If MessageBox.Show("Xác nhận lại thao tác gen tổ chức thi môn này", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If GenToChuThi(ID_dot_tuyen, Dot_thi, ID_mon, Group) Then
                    ' isGen is set only when GenToChuThi returns True. It is written to both the
                    ' database and the grid row, so the grid shows the new state without a reload.
                    Connect.Execute("UPDATE BSKT_DotThi_DuKienMoPhong SET isGen = 1 WHERE ID_dot_thi_du_kien = " & grvDanhSach.GetFocusedDataRow("ID_dot_thi_du_kien"))
                    grvDanhSach.SetRowCellValue(grvDanhSach.FocusedRowHandle, "isGen", True)
                    MessageBox.Show("Thành công", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Lỗi: " & ex.Message, "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates one BSKT_ToChucThi header, one BSKT_ToChucThi_PhongThi row per room, and one
    ''' BSKT_ToChucThiChiTiet row per candidate in that room. It returns True on success; on any
    ''' error it removes what it created, shows the message and returns False.
    ''' </summary>
    Private Function GenToChuThi(ID_dot_tuyen As Integer, Dot_thi As Integer, ID_mon As Integer, [Group] As String) As Boolean
        Dim ID_thi As Integer = 0
        Try
            Dim dtCheck As DataTable = Connect.SelectTable(" SELECT * FROM BSKT_DotThi_ThiSinh a JOIN 
 BSKT_DotThi_Phong b ON b.ID_dot_thi_phong = a.ID_dot_thi_phong 
 WHERE b.ID_dot_tuyen = " & ID_dot_tuyen & " AND b.Dot_thi = " & Dot_thi & " AND b.ID_mon = " & ID_mon & "AND b.[Group] = " & [Group] & " AND ISNULL(a.SBD,'') = ''")
            ' Refuses while any candidate in these rooms has a null or empty SBD, so numbering
            ' must run before this.
            If dtCheck.Rows.Count > 0 Then
                MessageBox.Show("Phát hiện chưa đánh số báo danh", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Dim dtPhongThi As DataTable = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " & ID_dot_tuyen & " And Dot_thi = " & Dot_thi & " AND ID_mon = '" & ID_mon & "' AND [Group] = " & Group)
            'INsert dữ liệu trường tổ chức thi, và lưu lại ID_thi
            Dim sSQLInsert As String = "INSERT INTO dbo.BSKT_ToChucThi ( ID_dot_tuyen, Dot_thi, ID_mon, So_tin_chi , ID_hinh_thuc_thi ) 
SELECT a.ID_dot_tuyen, a.Dot_thi, a.ID_mon, b.So_tin_chi, a.ID_hinh_thuc_thi  FROM BSKT_DotThi_DuKienMoPhong a 
JOIN BSKT_DotThi_Mon b ON a.ID_dot_tuyen = b.ID_dot_tuyen AND a.Dot_thi = b.Dot_thi AND a.ID_mon = b.ID_mon AND a.[Group] = b.[Group]
WHERE a.ID_dot_tuyen = " & ID_dot_tuyen & " And a.Dot_thi = " & Dot_thi & " And a.ID_mon = '" & ID_mon & "' AND a.[Group] = " & Group & "
 Select @@IDENTITY"
            ' The batch ends with SELECT @@IDENTITY, which returns the new header id. It is kept
            ' in ID_thi so the catch block can remove a partial copy.
            ID_thi = Connect.ExecuteScalar(sSQLInsert)
            For i As Integer = 0 To dtPhongThi.Rows.Count - 1
                Dim ID_phongthi As Integer = 0
                sSQLInsert = "INSERT INTO dbo.BSKT_ToChucThi_PhongThi (ID_phong,So_thi_sinh,Ten_phong,ID_thi,ID_dot_thi_phong, Ngay_thi, Gio_bat_dau_code, Gio_ket_thuc_code, ID_can_bo_coi_thi1, ID_can_bo_coi_thi2 ) 
SELECT ID_phong, Si_so, Ten_phong, " & ID_thi & ",ID_dot_thi_phong, Ngay_thi, Gio_bat_dau_code, Gio_ket_thuc_code, ID_can_bo_coi_thi1, ID_can_bo_coi_thi2 FROM dbo.BSKT_DotThi_Phong WHERE ID_dot_thi_phong =" & dtPhongThi.Rows(i)("ID_dot_thi_phong") & vbCrLf & "SELECT @@IDENTITY"
                ' The new room id links the detail rows inserted next to this room.
                ID_phongthi = Connect.ExecuteScalar(sSQLInsert)
                'Insert chi tiết tổ chức thi
                sSQLInsert = "INSERT INTO dbo.BSKT_ToChucThiChiTiet (ID_thi,ID_phong_thi,ID_thi_sinh,So_bao_danh,Ghi_chu_thi)
                        SELECT " & ID_thi & ", " & ID_phongthi & " , ID_thi_sinh, SBD, Ghi_chu FROM BSKT_DotThi_ThiSinh WHERE ID_dot_thi_phong = " & dtPhongThi.Rows(i)("ID_dot_thi_phong")
                Connect.ExecuteScalar(sSQLInsert)
            Next
            Return True
        Catch ex As Exception
            ' Cleanup runs only after the header has been created. It deletes details, then rooms,
            ' then the header, child rows before their parent.
            If ID_thi > 0 Then
                Connect.Execute(" DELETE BSKT_ToChucThiChiTiet WHERE ID_thi = @ID_thi", New SqlParameter("@ID_thi", ID_thi))
                Connect.Execute(" DELETE BSKT_ToChucThi_PhongThi WHERE ID_thi = @ID_thi", New SqlParameter("@ID_thi", ID_thi))
                Connect.Execute(" DELETE BSKT_ToChucThi WHERE ID_thi = @ID_thi", New SqlParameter("@ID_thi", ID_thi))
            End If
            MessageBox.Show(ex.Message, "Lỗi phát sinh", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Revokes the copy made by GenToChuThi and clears isGen. It is blocked once any candidate of
    ''' that exam has been given So_phach or Tui_so.
    ''' </summary>
    Private Sub btnThuHoiLaiToChucThi_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnThuHoiLaiToChucThi.ItemClick
        Try
            If MessageBox.Show("Bạn đang thực hiện thao tác thu hồi tổ chức thi, tổ chức thi sẽ bị xóa khỏi hệ thống ?", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            Dim dr As DataRow = grvDanhSach.GetFocusedDataRow
            ' A subject that has not been copied has nothing to revoke.
            If Not dr("isGen") Then
                MessageBox.Show("Môn này chưa gen sang tổ chức thi, không cần thu hồi")
                Exit Sub
            End If
            Dim dtPhongThi As DataTable = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " & dr("ID_dot_tuyen") & " AND Dot_thi = " & dr("Dot_thi") & " AND ID_mon = " & dr("ID_mon") & " AND [Group] = " & dr("Group"))
            Dim ID_thi As Integer = 0
            ' The exam id is taken from the first room that has a BSKT_ToChucThi_PhongThi row.
            ' Every room copied by GenToChuThi shares one ID_thi, and if no room has such a row
            ' ID_thi stays 0.
            For i As Integer = 0 To dtPhongThi.Rows.Count - 1
                Dim dtPhongThi2 As DataTable = Connect.SelectTable("SELECT * FROM BSKT_ToChucThi_PhongThi WHERE ID_dot_thi_phong = " & dtPhongThi.Rows(i)("ID_dot_thi_phong"))
                If dtPhongThi2.Rows.Count > 0 Then
                    ID_thi = dtPhongThi2.Rows(0)("ID_thi")
                    Exit For
                End If
            Next
            Dim bisDaDongTuiLapPhach As Boolean = CheckDongTuiLapPhach(ID_thi)
            If bisDaDongTuiLapPhach Then
                ' A message box with only an OK button returns OK, so this exits whenever the
                ' check is true.
                If MessageBox.Show("Môn " & dr("Ten_mon") & " đã đóng túi lập phách, không thể thu hồi! Trong TH bạn lập phách hoặc đóng túi nhầm, phải xoá đi rồi mới thực hiện được thu hồi!", "Xác nhận", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = DialogResult.OK Then Exit Sub
            End If
            Try
                ' Rows are deleted from child to parent, and isGen is cleared last; an error here
                ' is rethrown to the outer catch, skipping the log and the grid update.
                Connect.Execute(" DELETE BSKT_ToChucThiChiTiet WHERE ID_thi = " & ID_thi)
                Connect.Execute(" DELETE BSKT_ToChucThi_PhongThi WHERE ID_thi = " & ID_thi)
                Connect.Execute(" DELETE BSKT_ToChucThi WHERE ID_thi = " & ID_thi)
                Connect.Execute(" UPDATE BSKT_DotThi_DuKienMoPhong SET isGen = 0 WHERE ID_dot_thi_du_kien = " & dr("ID_dot_thi_du_kien"))
            Catch ex As Exception
                Throw
            End Try
            ' The log entry is written only after every delete and the flag update have succeeded.
            SaveLog(160163, LoaiSuKien.Xoa, gobjUser.FullName & " thu hồi tổ chức thi " & dr("Ten_mon"))
            grvDanhSach.SetRowCellValue(grvDanhSach.FocusedRowHandle, "isGen", False)
            MessageBox.Show("Thành công", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            grvDanhSach_FocusedRowChanged(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any detail row of the exam has So_phach that is neither empty nor '0', or
    ''' Tui_so greater than 0. A failing query returns False, which lets the revoke go ahead.
    ''' </summary>
    Public Function CheckDongTuiLapPhach(ID_thi As Integer) As Boolean
        Try
            Dim dtTmp = Connect.SelectTable(String.Format("SELECT COUNT(*) FROM dbo.BSKT_ToChucThi a JOIN 
dbo.BSKT_ToChucThiChiTiet b ON b.ID_thi = a.ID_thi 
WHERE a.ID_thi = {0} AND ((ISNULL(b.So_phach,'') <> '' AND ISNULL(b.So_phach,'0') <> '0') OR ISNULL(b.Tui_so,0) >0)", ID_thi))
            If CInt(dtTmp.Rows(0)(0).ToString) > 0 Then Return True Else Return False
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Sets Chon on every row visible in the room view to match the checkbox; btnDanhSoBaoDanh
    ''' reads those ticks as the rooms to renumber.
    ''' </summary>
    Private Sub chkChonTatCaPhong_CheckedChanged(sender As Object, e As EventArgs) Handles chkChonTatCaPhong.CheckedChanged
        Dim dv As DataView = grvDanhSachPhong.DataSource
        For i As Integer = 0 To dv.Count - 1
            dv(i)("Chon") = chkChonTatCaPhong.Checked
        Next
    End Sub
End Class
