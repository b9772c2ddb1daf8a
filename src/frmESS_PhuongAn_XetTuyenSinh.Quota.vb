Imports System.Data
Imports System.Windows.Forms
Imports ESS.Bussines
Imports ESS.Objects
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Management
Imports System.Drawing.Printing
Imports System.Threading
Imports Microsoft.Win32
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class frmESS_PhuongAn_XetTuyenSinh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the quota typed for each unlocked major of the grid, updating an existing plan row or
    ''' inserting a new one, then reloads the grid.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate_ChiTieu.Click
        Try
            Dim strSQL As String = ""
            If cmbPhuong_An.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbDot_tuyen.Text.Trim = "" Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim Nam As Integer = 0
            Dim PhuongAn As Integer = 0
            Dim Dot_Tuyen As Integer = cmbDot_tuyen.SelectedValue
            If cmbPhuong_An.Text.Trim <> "" Then
                ' CInt throws on a non-numeric plan, and the Catch below reports it.
                PhuongAn = CInt(cmbPhuong_An.Text)
            End If
            If cmbNam_tuyen_sinh.Text.Trim <> "" Then
                Nam = cmbNam_tuyen_sinh.Text.Trim
            End If
            ' This is the DataView that cmbLoai_Tuyen_SelectedIndexChanged put on the grid, one
            ' row per major of the admission type.
            Dim dv As DataView = grvNganh_PhuongAn.DataSource
            For i As Integer = 0 To dv.Count - 1
                ' AndAlso binds tighter than Or, so a row is saved when Lock is empty (null) or
                ' False. For example, null saves, False saves and True is skipped.
                If dv.Item(i)("Lock").ToString().Trim() <> "" AndAlso dv.Item(i)("Lock") = False Or dv.Item(i)("Lock").ToString().Trim() = "" Then
                    ' Existence is checked by major, type, plan and round. Doubling single quotes
                    ' keeps the major code inside the N'...' literal.
                    strSQL = "SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh=N'" & dv.Item(i)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Phuong_An=" & PhuongAn & " AND ID_dot_tuyen=" & Dot_Tuyen
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(strSQL)
                    If dt.Rows.Count > 0 Then
                        ' An empty quota cell is stored as 0. The row is found through the grid's
                        ' own ID_chi_tieu.
                        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Chi_tieu=" & IIf(dv.Item(i)("Chi_tieu").ToString().Trim() = "", 0, dv.Item(i)("Chi_tieu")) & " WHERE ID_chi_tieu=" & dv.Item(i)("ID_chi_tieu")
                    Else
                        ' A new plan row starts with cut-off 0 and unlocked.
                        strSQL = "INSERT INTO TS_PhuongAnTuyenSinh_LoaiTuyen (ID_hinh_thuc_tuyen_sinh,Phuong_an,Ma_nganh,Chi_tieu,Diem_chuan,Lock,ID_dot_tuyen) VALUES (" & cmbLoai_Tuyen.SelectedValue & "," & PhuongAn & ",N'" & dv.Item(i)("Ma_nganh").ToString().Trim().Replace("'", "''") & "'," & IIf(dv.Item(i)("Chi_tieu").ToString().Trim() = "", 0, dv.Item(i)("Chi_tieu").ToString().Trim()) & ",0,0," & Dot_Tuyen & " )"
                    End If
                    mclsDM.Execute(strSQL)
                End If
            Next

            ' The reload brings the ID_chi_tieu of newly inserted rows into the grid, replacing
            ' their 0.
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
            Thongbao("Cập nhật thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Sets Lock=1 on every ticked major that already has a plan row for this type, plan and round.
    ''' </summary>
    Private Sub cmdKhoaPhuongAn_Click(sender As Object, e As EventArgs) Handles cmdKhoaPhuongAn.Click
        Try
            Dim Dot_Tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim strSQL As String = ""
            If cmbDot_tuyen.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án, Đợt tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim PhuongAn As Integer = 0
            If cmbPhuong_An.Text.Trim <> "" Then
                PhuongAn = CInt(cmbPhuong_An.Text)
            End If
            Dim dv As DataView = grvNganh_PhuongAn.DataSource
            Dim IsExistUpdate As Boolean = False
            For i As Integer = 0 To dv.Count - 1
                ' Chon is the client-side tick column, which starts False for every row when the
                ' grid loads.
                If dv.Item(i)("Chon") Then
                    strSQL = "Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh=N'" & dv.Item(i)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Phuong_An=" & PhuongAn & " AND ID_dot_tuyen=" & Dot_Tuyen
                    Dim dr As DataTable = mclsDM.LoadDanhMuc(strSQL)
                    If dr.Rows.Count > 0 Then
                        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Lock=1 WHERE ID_chi_tieu=" & dv.Item(i)("ID_chi_tieu")
                        mclsDM.Execute(strSQL)
                        ' Only a found row sets the flag, so ticks only on majors with no plan row
                        ' end with the "tick a major" message.
                        IsExistUpdate = True
                    End If
                End If
            Next
            If IsExistUpdate = True Then
                cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
                Thongbao("Khóa thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn tích chọn Mã ngành tuyển sinh cần khóa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The reverse of the lock button: sets Lock=0 on the ticked majors, which lets the quota save
    ''' include them again.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Try
            Dim strSQL As String = ""
            If cmbDot_tuyen.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim Dot_Tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim PhuongAn As Integer = 0
            If cmbPhuong_An.Text.Trim <> "" Then
                PhuongAn = CInt(cmbPhuong_An.Text)
            End If
            Dim dv As DataView = grvNganh_PhuongAn.DataSource
            Dim IsExistUpdate As Boolean = False
            For i As Integer = 0 To dv.Count - 1
                If dv.Item(i)("Chon") Then
                    strSQL = "SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Ma_nganh=N'" & dv.Item(i)("Ma_nganh").ToString().Trim().Replace("'", "''") & "' AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND Phuong_An=" & PhuongAn & "  AND ID_dot_tuyen=" & Dot_Tuyen
                    Dim dr As DataTable = mclsDM.LoadDanhMuc(strSQL)
                    If dr.Rows.Count > 0 Then
                        strSQL = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET Lock=0 WHERE ID_chi_tieu=" & dv.Item(i)("ID_chi_tieu")
                    End If
                    mclsDM.Execute(strSQL)
                    ' Here the flag turns True for every ticked row, whether or not a plan row was
                    ' found.
                    IsExistUpdate = True
                End If
            Next
            If IsExistUpdate = True Then
                cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
                Thongbao("Mở khóa thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn tích chọn Mã ngành tuyển sinh cần mở khóa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdXuatExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXuatExcel.Click
        Try
            ' The test is on the view's DataSource, so a grid that has never been filled is
            ' reported instead of exported.
            If grvDanhSachChonThiSinh.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ExportToExcel(grcDanhSachChonThiSinh)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdPrinThongKe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrinThongKe.Click
        Try
            ' The statistics report takes the majors grid's DataView directly, with no new query.
            Dim dv As DataView = grvNganh_PhuongAn.DataSource
            Dim ReportName As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            Dim rpt As New rpt_ALTELOR_ThongKe_TuyenSinh_XetHocBa(dv, ReportName)
            PrintXtraReport(rpt, False)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints every admitted candidate of the chosen plan, type and round, highest total first.
    ''' </summary>
    Private Sub cmdPrint_DanhSachThiSinh_TheoNganh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_DanhSachThiSinh_TheoNganh.Click
        Try
            ' Despite its name, this holds the selected round's ID.
            Dim ngay_dot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim ReportName As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            Dim strSQL As String = "SELECT NamTotNghiep_THPT,convert(nvarchar(5),So_thi_sinh_trung_tuyen) + '/' + convert(nvarchar(5),Chi_tieu) AS So_trung_tuyen,b.Diem_xettotnghiep_THPT,Hoc_luc,Ten_nganh +' - ' + d.Ma_nganh AS Ten_nganh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem"
            strSQL &= " FROM TS_PhuongAn_TuyenSinh_ChiTiet a INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen c ON a.ID_chi_tieu=c.ID_chi_tieu INNER JOIN TS_DH_Nganhxettuyen d ON c.Ma_nganh=d.Ma_nganh LEFT JOIN TS_DH_Tohopmon T ON a.ID_to_hop_mon=T.ID LEFT JOIN TS_DH_xeploaihocluc l ON b.ID_hoc_luc=l.ID WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & "   AND ID_dot_tuyen=" & ngay_dot_tuyen & "  AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue
            ' Grouping on every selected column collapses identical rows that the joins can
            ' repeat.
            strSQL &= " GROUP BY d.Ma_nganh,Ten_nganh,ID_Register,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,So_thi_sinh_trung_tuyen,Chi_tieu,NamTotNghiep_THPT,b.Diem_xettotnghiep_THPT,Hoc_luc ORDER BY Tong_diem DESC"
            Dim dv As DataView = mclsDM.LoadDanhMuc(strSQL).DefaultView
            Dim rpt As New rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa(dv, ReportName)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the chosen plan for the selected type and round: its admitted-candidate rows, then
    ''' its per-major quota rows.
    ''' </summary>
    Private Sub cmdXoaPhuongAn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXoaPhuongAn.Click
        Try
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then
                Exit Sub
            End If
            Dim Dot_Tuyen As Integer = cmbDot_tuyen.SelectedValue
            If Thongbao("Bạn có muốn xóa phương án này không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim strSQL As String = ""
            ' The detail rows are removed first, while the subquery can still find their
            ' ID_chi_tieu in the plan table.
            strSQL = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu in (SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND ID_dot_tuyen=" & Dot_Tuyen & ")"
            mclsDM.Execute(strSQL)
            strSQL = "DELETE   TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Phuong_an=" & CInt(cmbPhuong_An.Text.Trim) & " AND ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue & " AND ID_dot_tuyen=" & Dot_Tuyen
            mclsDM.Execute(strSQL)
            ' After the reload, every major shows ID_chi_tieu 0 and empty quota, count and
            ' cut-off.
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Function Check_valid() As Boolean
        ' ctrl holds the first failing control in check order: ID column, plan, year, list. For
        ' example, if both the column and the plan are empty, focus goes to cmbCot_CMTND.
        Dim ctrl As Control = Nothing
        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()
        If cmbCot_CMTND.Text.Trim = "" Then
            SetErrPro(cmbCot_CMTND, ErrorProvider1, "Bạn phải chọn số CMND", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = cmbCot_CMTND
        End If
        If cmbPhuong_An.Text.Trim = "" Then
            SetErrPro(cmbPhuong_An, ErrorProvider1, "Bạn phải chọn phương án", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = cmbPhuong_An
        End If
        If cmbNam_tuyen_sinh.Text.Trim = "" Then
            SetErrPro(cmbNam_tuyen_sinh, ErrorProvider1, "Bạn phải chọn năm tuyển sinh", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = cmbNam_tuyen_sinh
        End If
        If grvDanhSachChonThiSinh.DataSource Is Nothing Then
            SetErrPro(grcDanhSachChonThiSinh, ErrorProvider1, "Chưa có dữ liệu", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = grcDanhSachChonThiSinh
        End If
        If Not ctrl Is Nothing Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            Check_valid = False
            ctrl.Focus()
        Else
            Check_valid = True
        End If
    End Function
    ''' <summary>
    ''' Writes the ministry major from the loaded Excel sheet onto each admitted candidate of the
    ''' plan whose ID-card number matches a row of that sheet.
    ''' </summary>
    Private Sub cmdImportExcell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImportExcell.Click
        Try
            If Not Check_valid() Then Exit Sub
            ' dt_Excel is filled only when a sheet is chosen, through
            ' cmbChonFile_SelectedIndexChanged.
            If dt_Excel Is Nothing Then
                Thongbao("Chưa có dữ liệu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim Dot_Tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim strSQL As String = "SELECT b.ID,p.ID_chi_tieu,a.ID_thi_sinh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Nganh_BGD"
            strSQL &= " FROM TS_PhuongAn_TuyenSinh_ChiTiet a  INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID LEFT JOIN TS_DH_Tohopmon c ON a.ID_to_hop_mon=c.ID INNER JOIN TS_PhuongAnTuyenSinh_LoaiTuyen P on A.ID_chi_tieu=P.ID_Chi_tieu WHERE ID_hinh_thuc_tuyen_sinh=" & cmbLoai_Tuyen.SelectedValue _
            & " AND Phuong_An=" & CInt(cmbPhuong_An.Text.Trim()) _
            & "   AND ID_dot_tuyen=" & Dot_Tuyen _
            & "   ORDER BY Tong_diem DESC"
            Dim dt As DataTable = mclsDM.LoadDanhMuc(strSQL)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' The chosen column name is bracketed so headers with spaces work. Each
                ' candidate's CMND is compared as text.
                dt_Excel.DefaultView.RowFilter = "[" & cmbCot_CMTND.Text & "]='" & dt.Rows(i)("CMND").ToString() & "'"
                If dt_Excel.DefaultView.Count > 0 Then
                    ' Only the first matching sheet row is used. The sheet must have a column
                    ' named Nganh_BGD, otherwise this throws and the Catch reports it.
                    strSQL = "UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Nganh_BGD=N'" & dt_Excel.DefaultView.Item(0)("Nganh_BGD").ToString().Replace("'", "''") & "' WHERE ID_chi_tieu=" & dt.Rows(i)("ID_chi_tieu").ToString() & " AND ID_thi_sinh=" & dt.Rows(i)("ID_thi_sinh").ToString() & ""
                    mclsDM.Execute(strSQL)
                End If
            Next
            Me.Cursor = Cursors.Default
            Thongbao("Cập nhật thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFolder.Click
        With dlgOpenFile
            .InitialDirectory = System.Windows.Forms.Application.StartupPath
            ' Only .xls files are offered, matching the Jet 4.0 "Excel 8.0" provider opened below.
            .Filter = "Tệp Excel|*.xls"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            ' Takes the last three characters in lower case, so "C:\Data\DS.XLS" gives "xls".
            Dim strX As String = xlsFileName.Trim.ToLower.Substring(xlsFileName.Trim.Length - 3, 3)
            If strX = "xls" Then
                ' Loader stays False while the sheet list is rebuilt. It is set True just before
                ' index 0 is chosen, so that choice goes through with Loader True.
                Loader = False
                Dim cn As ADODB.Connection = New ADODB.Connection()
                Try
                    cmbChonFile.Items.Clear()
                    Dim rs As ADODB.Recordset = New ADODB.Recordset()
                    ' HDR=YES makes the first sheet row the column names, which supplies both the
                    ' cmbCot_CMTND choices and the Nganh_BGD column.
                    cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & xlsFileName & ";Extended Properties=""Excel 8.0;HDR=YES;""")
                    rs = cn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)

                    While Not rs.EOF
                        If (rs.Fields("TABLE_NAME").Value).ToString().Length > 0 Then
                            ' Jet lists worksheets as names ending in "$"; other schema entries,
                            ' such as named ranges, are skipped.
                            If (rs.Fields("TABLE_NAME").Value).ToString().Substring((rs.Fields("TABLE_NAME").Value).ToString().Length - 1, 1) = "$" Then
                                cmbChonFile.Items.Add(rs.Fields("TABLE_NAME").Value)
                            End If
                        End If
                        rs.MoveNext()
                    End While
                    rs.Close()
                    Loader = True
                    ' Choosing the first sheet fires cmbChonFile_SelectedIndexChanged, which loads
                    ' it into dt_Excel.
                    If cmbChonFile.Items.Count > 0 Then cmbChonFile.SelectedIndex = 0
                Catch ex As Exception
                    Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Finally
                    ' The connection is closed whether or not listing the sheets succeeded.
                    If cn.State = ADODB.ObjectStateEnum.adStateOpen Then cn.Close()
                End Try

            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
