' Lets the user pick an enrollment year, plan and round, then shows the majors for that choice
' with their quotas and lock state, and the candidates of the focused major ordered by total
' score. Form load fills the year combo and then sets Loader, which the selection handlers check
' so they stay idle until startup finishes. Changing year or plan refills the round combo.
' Changing the round or the basis option reloads the majors grid, whose focused row drives the
' candidate grid. Every query is built by concatenating combo values and the Hoc_ba flag, and an
' Excel sheet chosen by CMND column supplies Nganh_BGD values.
Imports DevExpress.Data
Imports Spire.Xls
Imports ESS.Objects
Imports ESS.DataAccess
Imports ESSUtility.mdlMain
Imports ADODB
Imports ESSReports
Imports System.Data.SqlClient

Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills cmbDot_tuyen with the Type=1 rounds of the chosen year when the year or plan
    ''' changes; the unlock button also calls it directly. Any exception, such as year text that
    ''' does not convert to Integer, is swallowed, so the round combo keeps its old items.
    ''' </summary>
    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPhuong_An.SelectedIndexChanged, cmbNam_tuyen_sinh.SelectedIndexChanged
        Try
            ' Loader is False until Load has filled the year combo, and again while cmdFolder
            ' rebuilds the sheet list, so selection events raised by that filling are ignored.
            If Loader = False Then Return
            If cmbNam_tuyen_sinh.Text.Trim = "" Then Return
            ' Implicit String-to-Integer conversion; non-numeric text throws here and lands in the
            ' empty Catch.
            Dim Nam_tuyen_sinh As Integer = cmbNam_tuyen_sinh.Text.Trim
            Dim strSQLSelect As String = "SELECT ID_dot_tuyen,Ten_dot FROM TS_DotTuyenSinh WHERE Type=1 AND Nam_tuyen_sinh=" & Nam_tuyen_sinh
            Dim dtb As DataTable = mclsDM.LoadDanhMuc(strSQLSelect)
            FillCombo(cmbDot_tuyen, dtb)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the majors grid for year, plan, round and basis. The LEFT JOIN keeps every row of
    ''' TS_DH_Nganhxettuyen, so a major with no plan record appears with ID_chi_tieu 0 and null
    ''' quota fields. The filters sit in the ON clause, and WHERE 1=1 filters nothing.
    ''' </summary>
    Private Sub cmbDot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDot_tuyen.SelectedIndexChanged, optXetTheo_TrungHocPTQG.CheckedChanged
        Try
            If Loader = False Then Return
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Return
            Dim Nam_tuyen_sinh, Phuong_An, ID_dot_tuyen As Integer
            Nam_tuyen_sinh = 0
            Phuong_An = 0
            ' SelectedValue is converted implicitly to Integer; if it cannot be, the Catch clears
            ' the grid and shows the message.
            ID_dot_tuyen = cmbDot_tuyen.SelectedValue
            If cmbPhuong_An.Text.Trim <> "" Then
                Phuong_An = CInt(cmbPhuong_An.Text)
            End If
            If cmbNam_tuyen_sinh.Text.Trim <> "" Then
                Nam_tuyen_sinh = cmbNam_tuyen_sinh.Text.Trim
            End If
            Dim strSQLSelect As String = "SELECT isnull(b.ID_chi_tieu,0) ID_chi_tieu,a.Ma_nganh,Ten_nganh,Chi_tieu,So_thi_sinh_trung_tuyen,Diem_chuan,Lock" _
            & " FROM TS_DH_Nganhxettuyen a LEFT JOIN TS_PhuongAnTuyenSinh b" _
            & " ON a.Ma_nganh=b.Ma_nganh AND Nam_tuyen_sinh=" & Nam_tuyen_sinh & " AND Phuong_An=" & Phuong_An _
            & " AND ID_dot_tuyen=" & ID_dot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) _
            & " WHERE 1=1"
            Dim dtb As DataTable = mclsDM.LoadDanhMuc(strSQLSelect)
            ' Chon is an in-memory tick column, set to False on every row so it is never DBNull.
            ' SimpleButton3 reads it to choose which majors to unlock, and it is not written back
            ' to the database.
            dtb.Columns.Add("Chon", GetType(Boolean))
            For dr As Integer = 0 To dtb.Rows.Count - 1
                dtb.Rows(dr).Item("Chon") = False
            Next
            grcNganh_PhuongAn.DataSource = dtb.DefaultView
        Catch ex As Exception
            ' Clearing the source keeps the grid from showing majors of the previous selection
            ' after a failed load.
            grcNganh_PhuongAn.DataSource = Nothing
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' If this query fails, Loader stays False, and every Loader-guarded handler remains inert for
    ''' the life of the form.
    ''' </summary>
    Private Sub frmESS_PhuongAn_XetTuyenSinh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim strSQLSelect As String = "SELECT DISTINCT Nam_tuyen_sinh FROM TS_DotTuyenSinh"
            Dim dtb As DataTable = mclsDM.LoadDanhMuc(strSQLSelect)
            FillCombo(cmbNam_tuyen_sinh, dtb)
            Loader = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When the focused major changes, loads its candidates from TS_PhuongAn_TuyenSinh_ChiTiet
    ''' joined to TS_HS_Xettuyenhocba, highest Tong_diem first. A major without a plan record
    ''' carries ID_chi_tieu 0 and so queries ID_chi_tieu=0.
    ''' </summary>
    Private Sub grvNganh_PhuongAn_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles grvNganh_PhuongAn.SelectionChanged
        Try
            If Loader = False Then Return
            If grvNganh_PhuongAn.GetFocusedDataRow Is Nothing Then
                Return
            End If
            ' The isnull in the majors query guarantees this column is never DBNull, so the
            ' Integer conversion does not fail on unplanned majors.
            Dim ID_chi_tieu As Integer = grvNganh_PhuongAn.GetFocusedDataRow.Item("ID_chi_tieu")
            Dim strSQLSelect As String = "SELECT ID_chi_tieu,ID_thi_sinh,Da_nhap_hoc,b.ID,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_chenh_to_hop,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Nganh_BGD" _
            & " FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
            & " INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID" _
            & " LEFT JOIN TS_DH_Tohopmon c ON a.ID_to_hop_mon=c.ID WHERE ID_chi_tieu=" & ID_chi_tieu & " " _
            & " ORDER BY Tong_diem DESC"
            Dim dtb As DataTable = mclsDM.LoadDanhMuc(strSQLSelect)
            dtb.Columns.Add("Chon", GetType(Boolean))
            For dr As Integer = 0 To dtb.Rows.Count - 1
                dtb.Rows(dr).Item("Chon") = False
            Next
            grcDanhSachChonThiSinh.DataSource = dtb.DefaultView
        Catch ex As Exception
            grcDanhSachChonThiSinh.DataSource = Nothing
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks ticked majors. For each ticked row it checks that a TS_PhuongAnTuyenSinh record
    ''' exists for that Ma_nganh under the current year, plan, round and basis, and if so sets
    ''' Lock=0 for the row's ID_chi_tieu. flagExist records whether at least one update ran, which
    ''' picks the success or the tick-a-major message.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Try
            Dim strGroup_SQLInsert As String = ""
            If cmbPhuong_An.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Then
                Thongbao("Hãy chọn Năm tuyển sinh và Phương án!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return
            End If
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Return
            Dim ID_dot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim Nam_tuyen_sinh, Phuong_An As Integer
            Nam_tuyen_sinh = 0
            Phuong_An = 0
            If cmbPhuong_An.Text.Trim <> "" Then
                Phuong_An = CInt(cmbPhuong_An.Text)
            End If
            If cmbNam_tuyen_sinh.Text.Trim <> "" Then
                Nam_tuyen_sinh = cmbNam_tuyen_sinh.Text.Trim
            End If
            ' The view exposes the DataView assigned to grcNganh_PhuongAn; if no majors were ever
            ' loaded it is Nothing, dtb.Count throws, and the Catch shows the message.
            Dim dtb As DataView = grvNganh_PhuongAn.DataSource
            Dim flagExist As Boolean = False
            For dr As Integer = 0 To dtb.Count - 1
                If dtb(dr).Item("Chon") Then
                    ' Apostrophes in Ma_nganh are doubled so they stay literal inside the N'...'
                    ' string.
                    strGroup_SQLInsert = "SELECT ID_chi_tieu FROM TS_PhuongAnTuyenSinh WHERE Ma_nganh=N'" & dtb(dr).Item("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND Nam_tuyen_sinh=" & Nam_tuyen_sinh & " AND Phuong_An=" & Phuong_An _
                        & "  " _
                        & " AND  ID_dot_tuyen=" & ID_dot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1)
                    Dim dt As DataTable = mclsDM.LoadDanhMuc(strGroup_SQLInsert)
                    If dt.Rows.Count > 0 Then
                        ' For example, a ticked row with ID_chi_tieu 15 whose lookup found a
                        ' record runs UPDATE ... SET Lock=0 WHERE ID_chi_tieu=15.
                        strGroup_SQLInsert = "UPDATE TS_PhuongAnTuyenSinh SET Lock=0 WHERE ID_chi_tieu=" & dtb(dr).Item("ID_chi_tieu")
                        mclsDM.Execute(strGroup_SQLInsert)
                        flagExist = True
                    End If
                End If
            Next
            If flagExist Then
                ' Reuses the year/plan handler to refresh the round combo after unlocking.
                cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
                Thongbao("Mở khóa thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn tích chọn Mã ngành tuyển sinh cần mở khóa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdXuatExcel_Click(sender As Object, e As EventArgs) Handles cmdXuatExcel.Click
        Try
            ' The view's DataSource is Nothing when no major has been focused yet or the candidate
            ' load failed.
            If grvDanhSachChonThiSinh.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return
            End If
            ExportToExcel(grcDanhSachChonThiSinh)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrinThongKe_Click(sender As Object, e As EventArgs) Handles cmdPrinThongKe.Click
        Try
            ' Prints the majors DataView, ticks included, under a title such as plan "2" giving
            ' "PHƯƠNG ÁN TUYỂN SINH 2  NĂM " plus the year text. Any error is swallowed without a
            ' message.
            Dim dsource As DataView = grvNganh_PhuongAn.DataSource
            Dim strTile As String = "PHƯƠNG ÁN TUYỂN SINH " & cmbPhuong_An.Text & "  NĂM " & cmbNam_tuyen_sinh.Text
            Dim rpt As New rpt_ALTELOR_ThongKe_TuyenSinh_XetHocBa(dsource, strTile)
            PrintXtraReport(rpt, False)
        Catch ex As Exception
        End Try
    End Sub

#Region "Import Excel"

    ''' <summary>
    ''' Marks each empty required input through SetErrPro and keeps the first failing control, in
    ''' the order CMND column, plan, year, candidate grid. On any failure it beeps, shows one
    ''' message, focuses that control and returns False.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim bRet As Boolean
        Dim valid_Ctrl As Control = Nothing
        '***  ErrorProvider
        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()

#Region "Bắt lỗi databinding"
        If cmbCot_CMTND.Text.Trim = "" Then
            SetErrPro(cmbCot_CMTND, ErrorProvider1, "Bạn phải chọn số CMND", ErrorIconAlignment.MiddleLeft)
            If valid_Ctrl Is Nothing Then valid_Ctrl = cmbCot_CMTND
        End If
        If cmbPhuong_An.Text.Trim = "" Then
            SetErrPro(cmbPhuong_An, ErrorProvider1, "Bạn phải chọn phương án", ErrorIconAlignment.MiddleLeft)
            If valid_Ctrl Is Nothing Then valid_Ctrl = cmbPhuong_An
        End If
        If cmbNam_tuyen_sinh.Text.Trim = "" Then
            SetErrPro(cmbNam_tuyen_sinh, ErrorProvider1, "Bạn phải chọn năm tuyển sinh", ErrorIconAlignment.MiddleLeft)
            If valid_Ctrl Is Nothing Then valid_Ctrl = cmbNam_tuyen_sinh
        End If
        If grvDanhSachChonThiSinh.DataSource Is Nothing Then
            SetErrPro(grcDanhSachChonThiSinh, ErrorProvider1, "Chưa có dữ liệu", ErrorIconAlignment.MiddleLeft)
            If valid_Ctrl Is Nothing Then valid_Ctrl = grcDanhSachChonThiSinh
        End If
#End Region

        If valid_Ctrl Is Nothing Then
            bRet = True
        Else
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            bRet = False
            If valid_Ctrl IsNot Nothing Then valid_Ctrl.Focus()
        End If
        Return bRet
    End Function

    ''' <summary>
    ''' Imports Nganh_BGD from Excel. It loads every candidate of every major for the current year,
    ''' plan, round and basis, finds the first Excel row whose column named in cmbCot_CMTND equals
    ''' the candidate's CMND, and writes that row's Nganh_BGD back to the candidate's record.
    ''' Candidates without a matching Excel row are left untouched.
    ''' </summary>
    Private Sub cmdImportExcell_Click(sender As Object, e As EventArgs) Handles cmdImportExcell.Click
        Try
            If Not Check_valid() Then Return
            If (dt_Excel Is Nothing) Then Thongbao("Chưa có dữ liệu!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) : Exit Sub

            Me.Cursor = Cursors.WaitCursor

            ' The cursor was just set to wait, so it is reset before this early return.
            If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Then Me.Cursor = Cursors.Default : Return
            Dim ID_dot_tuyen As Integer = cmbDot_tuyen.SelectedValue
            Dim StrSQLSelect As String = "SELECT b.ID,p.ID_chi_tieu,a.ID_thi_sinh,ID_Register Ma_ho_so,Ho_ten,Ngay_sinh,CMND,Nguyen_vong,To_hop_mon,Diem_chi_tiet,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem,Nganh_BGD" _
            & " FROM TS_PhuongAn_TuyenSinh_ChiTiet a " _
            & " INNER JOIN TS_HS_Xettuyenhocba b ON a.ID_thi_sinh=b.ID" _
            & " LEFT JOIN TS_DH_Tohopmon c ON a.ID_to_hop_mon=c.ID INNER JOIN TS_PhuongAnTuyenSinh P on A.ID_chi_tieu=P.ID_Chi_tieu WHERE " _
            & " Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim) & " AND Phuong_An=" & CInt(cmbPhuong_An.Text.Trim) _
            & " " _
            & " AND  ID_dot_tuyen=" & ID_dot_tuyen & " AND Hoc_ba=" & IIf(optXetTheo_TrungHocPTQG.Checked = True, 0, 1) _
            & " ORDER BY Tong_diem DESC"
            Dim dtb As DataTable = mclsDM.LoadDanhMuc(StrSQLSelect)
            For dr As Integer = 0 To dtb.Rows.Count - 1
                ' The column name is bracketed so names with spaces work, and the value is quoted
                ' as text; column CMND and value 0123 give [CMND]='0123'. If several Excel rows
                ' match, only the first is used.
                dt_Excel.DefaultView.RowFilter = "[" & cmbCot_CMTND.Text & "]='" & dtb.Rows(dr).Item("CMND").ToString() & "'"
                If dt_Excel.DefaultView.Count > 0 Then
                    ' The sheet must also have a Nganh_BGD column, or Item throws. Each update
                    ' runs on its own with no transaction opened here, so a failure partway leaves
                    ' the earlier updates in place.
                    StrSQLSelect = "UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Nganh_BGD=N'" & dt_Excel.DefaultView(0).Item("Nganh_BGD").ToString().Replace("'", "''") & "' WHERE ID_chi_tieu=" & dtb.Rows(dr).Item("ID_chi_tieu").ToString() _
                                            & " AND ID_thi_sinh=" & dtb.Rows(dr).Item("ID_thi_sinh").ToString() & ""
                    mclsDM.Execute(StrSQLSelect)
                End If
            Next
            Me.Cursor = Cursors.Default
            Thongbao("Cập nhật thành công", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an .xls file, opens it through Jet 4.0 with Excel 8.0 and HDR=YES so the
    ''' first row supplies column names, and lists its worksheets into cmbChonFile. Loader is set
    ''' True again before index 0 is selected, so that selection is handled.
    ''' </summary>
    Private Sub cmdFolder_Click(sender As Object, e As EventArgs) Handles cmdFolder.Click
        With dlgOpenFile
            .InitialDirectory = Application.StartupPath
            .Filter = "Tệp Excel|*.xls"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            ' Takes the last three characters in lower case; for example "Data.XLS" gives "xls".
            Dim E_Network_FileType As String = xlsFileName.Trim.ToLower.Substring(xlsFileName.Trim.Length - 3, 3)
            If E_Network_FileType = "xls" Then
                Loader = False
                Dim cnn As New ADODB.Connection
                Try
                    cmbChonFile.Items.Clear()

                    Dim database As String = xlsFileName

                    Dim cnstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & database & ";Extended Properties=""Excel 8.0;HDR=YES;"""

                    'Criando a Conexão
                    Dim rs As New ADODB.Recordset

                    'Abrindo a conexão
                    cnn.Open(cnstr)

                    'Abrindo a planilha
                    rs = cnn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)


                    'Verificando nome da aba (tabelas - que no excel são chamdos de planilhas (sheets))
                    While Not rs.EOF
                        ' Only schema table names ending in "$" are added, which under the Jet
                        ' Excel provider marks whole worksheets.
                        If rs.Fields("TABLE_NAME").Value.ToString.Length > 0 AndAlso rs.Fields("TABLE_NAME").Value.ToString.Substring(rs.Fields("TABLE_NAME").Value.ToString.Length - 1, 1) = "$" Then
                            cmbChonFile.Items.Add(rs.Fields("TABLE_NAME").Value)
                        End If
                        rs.MoveNext()
                    End While

                    'Fechando a conexão
                    rs.Close()
                    Loader = True
                    If cmbChonFile.Items.Count > 0 Then
                        cmbChonFile.SelectedIndex = 0
                    End If
                Catch ex As Exception
                    Loader = True
                    Me.Cursor = Cursors.Default
                    Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Finally
                    ' The connection is closed whether listing succeeded or failed; the recordset
                    ' is closed only on the success path.
                    If cnn.State = ADODB.ObjectStateEnum.adStateOpen Then cnn.Close()
                End Try
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region


End Class
