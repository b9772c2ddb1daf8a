' Lists the candidates of one admission round who typed in another major, and lets the user map
' each one to a catalogued major. The overloaded ShowDialog stores the round id before the form
' opens, because the load handler queries with it straight away. Load fills the grid and builds a
' lookup of majors with a blank entry first. Save writes every row's chosen major id back to its
' candidate record.
Imports ESS.Bussines

Public Class frmESS_DanhSachNganhTuyenSinhKhac_ThietLap

    Dim mID_dot_tuyen As Integer
    Dim clsDanhMuc As New DanhMuc_Bussines

    Public Overloads Sub ShowDialog(ByVal ID_dot_tuyen As Integer)
        mID_dot_tuyen = ID_dot_tuyen
        MyBase.ShowDialog()
    End Sub

    Private Sub frmESS_DanhSachNganhTuyenSinhKhac_ThietLap_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadDuLieu()

        Dim dt As New DataTable
        ' Integer keys, as IdChuyenNganhTotNghiep is, so saved choices show again on reopening.
        dt.Columns.Add("ID_chuyen_nganh", GetType(Integer))
        dt.Columns.Add("Ma_chuyen_nganh")
        dt.Columns.Add("Chuyen_nganh")

        ' The blank row with key 0 gives a "no major" choice, matching the 0 that Save writes for
        ' an empty cell.
        dt.Rows.Add(0, "", "")

        Dim strSQL As String
        strSQL = "SELECT ID_chuyen_nganh, Ma_chuyen_nganh, Chuyen_nganh FROM dmChuyenNganh"
        Dim data As DataTable = clsDanhMuc.LoadDanhMuc(strSQL)
        For Each row As DataRow In data.Rows
            dt.Rows.Add(row.ItemArray)
        Next
        lueChuyen_nganh.DataSource = dt
    End Sub

    Private Sub LoadDuLieu()
        ' The join to the major table can give several rows per candidate, so DISTINCT collapses
        ' them. Chon adds an unticked checkbox column.
        Dim strSQL = "SELECT DISTINCT  CONVERT(BIT,0) Chon, a.ID_thi_sinh, a.Ma_ho_so, Ho_ten, Ngay_sinh, TenChuyenNganhKhac, IdChuyenNganhTotNghiep " & _
                    "FROM TS_HoSoThiSinh a " & _
                    "JOIN TS_DotTuyenSinh b ON a.TS_DotTuyenSinh_ID = b.ID_dot_tuyen " & _
                    "JOIN TS_HoSoThiSinh_ChuyenNganh c ON c.ID_thi_sinh = a.ID_thi_sinh " & _
                    "WHERE a.TS_DotTuyenSinh_ID = " & mID_dot_tuyen & " AND TenChuyenNganhKhac <> ''"
        Dim dtData = clsDanhMuc.LoadDanhMuc(strSQL)
        grcDanhSach.DataSource = dtData
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            Dim dtgrc As DataView = grvDanhSach.DataSource
            For i As Integer = 0 To dtgrc.Count - 1
                Dim ID_thi_sinh As Integer = dtgrc.Item(i).Item("ID_thi_sinh")
                ' An empty or DBNull cell turns into "" and is saved as 0.
                Dim IdChuyenNganhTotNghiep As Integer = IIf(dtgrc.Item(i).Item("IdChuyenNganhTotNghiep").ToString <> "", dtgrc.Item(i).Item("IdChuyenNganhTotNghiep"), 0)
                Dim strSQL As String = "UPDATE TS_HoSoThiSinh SET IdChuyenNganhTotNghiep = " & IdChuyenNganhTotNghiep & " WHERE ID_thi_sinh = " & ID_thi_sinh
                clsDanhMuc.Execute(strSQL)
            Next
            Thongbao("Cập nhật dữ liệu ngành Khác cho sinh viên thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
