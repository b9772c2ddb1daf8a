' Lets the user choose an admission year, system and exam round from a tree and a subject from a
' combo, then loads the candidates for that subject into a grid where their scores can be edited.
' Scores can also come from an Excel file. Opening a file lists its sheets, choosing a sheet reads
' it into dt and offers its column names in the mapping combos, and SimpleButton3 copies scores
' into grid rows matched by record code. cmdAdd writes each grid row back and cmdRemove clears
' every row. Both then reload the grid through cmbID_mon_SelectedIndexChanged.
Imports ESS.Bussines
Imports DevExpress.Utils
Public Class frmTS_DanhSachThiSinh_DotThi_TongHop
    ''' <summary>
    ''' Stays False until Load has filled the subject combo and the tree. The tree and subject
    ''' handlers check it and do nothing while it is False.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' These three context values come from the selected tree node and stay 0 until a node whose
    ''' round is greater than 0 is selected.
    ''' </summary>
    Private mID_he As Integer = 0
    Private mDot_thi As Integer = 0
    Private mNam_tuyen_sinh As Integer = 0
    Private mdtDanhSachThiSinh_DuThi As DataTable
    Private mdtDanhSachThiSinh_DotThi As DataTable
    Private objDanhSach As DanhSachThiSinh_Bussines
    Private clsDM As New DanhMuc_Bussines
    Private mID_mon As Integer = 0
    Dim xlsFileName As String = "" 'Tên của file Excel chứa danh sách đăng ký dự thi
    Dim dt As New DataTable 'Bảng chứa dữ liệu trong file Excel được thêm vào từ cmbTenBang
    Private Sub frmTS_DanhSachThiSinh_DotThi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This local dt shadows the form-level dt that holds the imported Excel sheet.
        Dim dt = clsDM.DanhMuc_Load("SELECT ID,Ten_mon FROM TS_MonThi")
        FillCombo(cmbID_mon, dt, "ID", "Ten_mon")
        TreeView_TuyenSinh1.HienThi_ESSTreeView_TuyenSinh()
        Loader = True
    End Sub

#Region "TreeView"
    Private Sub TreeView_TuyenSinh1_Selected() Handles TreeView_TuyenSinh1.TreeNodeSelected_
        If Loader Then
            ' Only nodes with a round above 0 update the context. Other nodes leave the previous
            ' values and the grid as they were.
            If TreeView_TuyenSinh1.Dot_thi > 0 Then
                mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh
                mID_he = TreeView_TuyenSinh1.ID_he
                mDot_thi = TreeView_TuyenSinh1.Dot_thi
                ' The handler is called directly with Nothing arguments to reload the grid for the
                ' subject that is already selected.
                cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
            End If
        End If
    End Sub
#End Region

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            objDanhSach = New DanhSachThiSinh_Bussines
            ' The grid holds the DefaultView bound in cmbID_mon_SelectedIndexChanged. When that
            ' handler has set it to Nothing, reading Count fails and the Catch shows the error
            ' message.
            Dim dtDanhSach As DataView = grcDanhSachThiChon.DataSource
            For i As Integer = 0 To dtDanhSach.Count - 1
                Dim id As Integer = dtDanhSach(i)("ID_thi_TS_Gan_Phong")
                ' There are three cases. With a score, for example "7.5", the score is stored with
                ' the exemption flag and note. With a blank score but a note, a null score is
                ' stored with the note. With both blank, a null score and an empty note are
                ' stored.
                If dtDanhSach(i)("Diem_thi").ToString <> "" Then
                    objDanhSach.Update_TS_ToChucThi_GanPhong_DiemThi(id, CDbl(dtDanhSach(i)("Diem_thi")), CBool(dtDanhSach(i)("Mien_thi")), dtDanhSach(i)("Ghi_chu_thi").ToString)
                ElseIf dtDanhSach(i)("Ghi_chu_thi").ToString <> "" Then
                    objDanhSach.Update_TS_ToChucThi_GanPhong_DiemThi(id, DBNull.Value, CBool(dtDanhSach(i)("Mien_thi")), dtDanhSach(i)("Ghi_chu_thi").ToString)
                Else
                    objDanhSach.Update_TS_ToChucThi_GanPhong_DiemThi(id, DBNull.Value, CBool(dtDanhSach(i)("Mien_thi")), "")
                End If
            Next
            Thongbao("Cập nhật điểm thi tuyển sinh thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' The grid is reloaded so it shows what the database now holds, not the edited view.
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra trong quá trình nhập điểm" & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Try
            objDanhSach = New DanhSachThiSinh_Bussines
            Dim dtDanhSach As DataView = grcDanhSachThiChon.DataSource
            For i As Integer = 0 To dtDanhSach.Count - 1
                Dim id As Integer = dtDanhSach(i)("ID_thi_TS_Gan_Phong")
                ' Every row in the current view is reset: null score, exemption False and an empty
                ' note. Which grid rows are selected does not matter.
                objDanhSach.Update_TS_ToChucThi_GanPhong_DiemThi(id, DBNull.Value, False, "")
            Next
            Thongbao("Xóa điểm thi tuyển sinh thành công.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbID_mon_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao("Lỗi xảy ra trong quá trình nhập điểm" & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbID_mon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_mon.SelectedIndexChanged
        If Not Loader Then Exit Sub
        If cmbID_mon.Text <> "" Then
            mID_mon = cmbID_mon.SelectedValue
            ' The business object is rebuilt with the current context on every reload, so the
            ' query always uses the latest tree selection.
            objDanhSach = New DanhSachThiSinh_Bussines(mNam_tuyen_sinh, mID_he, mDot_thi, False)
            Dim dt = objDanhSach.Load_DanhSachThiSinh_DuThi_DotThi_TheoMon(mNam_tuyen_sinh, mID_he, mDot_thi, mID_mon)
            ' An empty result clears the grid instead of binding an empty view, so the export
            ' button can report that there is no data.
            If dt.Rows.Count > 0 Then
                grcDanhSachThiChon.DataSource = dt.DefaultView
            Else
                grcDanhSachThiChon.DataSource = Nothing
            End If
        Else
            grcDanhSachThiChon.DataSource = Nothing
        End If
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            ' The view's DataSource is Nothing after cmbID_mon_SelectedIndexChanged has cleared
            ' the grid.
            If grvDanhSachThiChon.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ExportToExcel(grcDanhSachThiChon)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        With dlgOpenFile
            .Filter = "Tệp Excel (*.xls, *.xlsx)|*.xls; *.xlsx"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            Try
                cmbChonFile.Items.Clear()
                ' HDR=YES makes the first sheet row supply the column names used later by the
                ' mapping combos and the row filter.
                Using conn As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
                conn.Open()
                ' The Tables schema rows list the workbook's sheets, and their TABLE_NAME values
                ' fill the sheet combo.
                Dim schemaTable As DataTable = conn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
                If schemaTable.Rows.Count > 0 Then
                    FillCombo(cmbChonFile, schemaTable, "TABLE_NAME", "TABLE_NAME")
                End If
                If cmbChonFile.Items.Count > 0 Then
                    ' Selecting the first sheet raises cmbChonFile_SelectedIndexChanged, which
                    ' reads that sheet into dt.
                    cmbChonFile.SelectedIndex = 0
                End If
                End Using
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' All four mapping combos must be filled, although only the record-code and score columns
        ' are used below.
        If cmbMa_ho_so.Text.Trim = "" Or cmbCMND.Text.Trim = "" Or cmbHo_ten.Text.Trim = "" Or cmbDiem_thi.Text.Trim = "" Then
            Thongbao("Bạn hãy chọn đây đủ các trường thông tin!", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim dsThiSinh As DataView = grcDanhSachThiChon.DataSource
        If dsThiSinh Is Nothing Then Exit Sub

        For i = 0 To dsThiSinh.Count - 1
            ' Single quotes in the code are doubled for the filter literal. For example, with
            ' column MaHS and code O'Neil the filter is [MaHS]='O''Neil'.
            Dim rowFilter = "[" & cmbMa_ho_so.Text.Trim & "]='" & dsThiSinh(i)("Ma_ho_so").ToString.Replace("'", "''") & "'"
            dt.DefaultView.RowFilter = rowFilter
            If dt.DefaultView.Count > 0 Then
                ' Only the first matching Excel row is used. Grid rows with no match keep their
                ' score. Imported values stay in the grid until cmdAdd saves them.
                dsThiSinh(i)("Diem_thi") = dt.DefaultView(0)(cmbDiem_thi.Text.Trim)
            End If
        Next
    End Sub
    Private Sub cmbChonFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If cmbChonFile.SelectedIndex < 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If xlsFileName.Trim <> "" Then
            'Đưa dữ liệu từ file Excel vào bảng dt
            Try
                ' A new table replaces dt on each sheet change, so any row filter on the previous
                ' sheet is dropped.
                dt = New DataTable
                ' The connection is not opened here because OleDbDataAdapter.Fill opens a closed
                ' connection and closes it again afterward.
                Dim conn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
                Dim myCommand = New OleDb.OleDbDataAdapter("SELECT * FROM [" & cmbChonFile.Text & "]", conn)
                myCommand.Fill(dt)
                Dim dt1 = New DataTable()
                Dim dt2 = New DataTable()
                Dim dt3 = New DataTable()
                ' dt3 lists each Excel column as an index and name pair to offer in the mapping
                ' combos.
                dt3.Columns.Add("ID_Ma", GetType(Integer))
                dt3.Columns.Add("Ten_ma", GetType(String))
                If dt.Columns.Count > 0 Then
                    For c = 0 To dt.Columns.Count - 1
                        Dim dr As DataRow
                        dr = dt3.NewRow
                        dr("ID_Ma") = c
                        dr("Ten_ma") = dt.Columns(c).ColumnName
                        dt3.Rows.Add(dr)
                    Next
                End If
                ' Each of the first three combos gets its own copy of dt3, and the record-code
                ' combo takes dt3 itself.
                FillCombo(cmbCMND, dt3.Copy())
                FillCombo(cmbHo_ten, dt3.Copy())
                FillCombo(cmbDiem_thi, dt3.Copy())
                FillCombo(cmbMa_ho_so, dt3)
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub optHienThi_MonThi_QuocGia_CheckedChanged(sender As Object, e As EventArgs) Handles optHienThi_MonThi_QuocGia.CheckedChanged
        Try
            ' The subject list is reloaded with national-exam subjects when the option is checked
            ' and non-national ones otherwise. Errors are ignored.
            If optHienThi_MonThi_QuocGia.Checked Then
                Dim dt = clsDM.DanhMuc_Load("SELECT ID,Ten_mon FROM TS_MonThi WHERE Mon_thi_quoc_gia=1")
                FillCombo(cmbID_mon, dt, "ID", "Ten_mon")
            Else
                Dim dt = clsDM.DanhMuc_Load("SELECT ID,Ten_mon FROM TS_MonThi WHERE Mon_thi_quoc_gia=0")
                FillCombo(cmbID_mon, dt, "ID", "Ten_mon")
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmbMa_ho_so_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMa_ho_so.SelectedIndexChanged

    End Sub
End Class
