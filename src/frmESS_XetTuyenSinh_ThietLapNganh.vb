' Sets up which majors each admission method of an admission round accepts. Choosing a year loads
' that year's rounds, and choosing a round loads its methods. The focused method then fills two
' grids: the majors already assigned to it and the remaining catalogue majors. Checked rows move
' between those lists through inserts and deletes, and each change is followed by a reload. The
' shared Loader flag gates the selection handlers so that a grid being rebound does not trigger
' queries partway through.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports ESS.Bussines
Public Class frmESS_XetTuyenSinh_ThietLapNganh
    ''' <summary>
    ''' False until the form's load has filled the year list, and cleared briefly while the method
    ''' grid is rebound; handlers that see False do nothing.
    ''' </summary>
    Dim Loader As Boolean = False
    Dim mclsDM As New DanhMuc_Bussines
    Dim xlsFileName As String = ""
    Dim dt_Excel As New DataTable
    ''' <summary>
    ''' Runs when the year combo changes, despite its name, and refills the round combo with that
    ''' year's rounds.
    ''' </summary>
    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNam_tuyen_sinh.SelectedIndexChanged
        Try
            If Loader = True Then

                If Me.cmbNam_tuyen_sinh.Text.Trim = "" Then
                    Exit Sub
                End If
                ' CInt throws on non-numeric text, and the Catch then leaves the round list
                ' unchanged.
                Dim nam As Integer = CInt(cmbNam_tuyen_sinh.Text.Trim)
                Dim Str As String = "SELECT ID_dot_tuyen,Ten_dot FROM TS_DotTuyenSinh WHERE Nam_tuyen_sinh=" & nam
                Dim dt_Data = mclsDM.LoadDanhMuc(Str)
                FillCombo(cmbDot_tuyen, dt_Data)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmbDot_tuyen_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDot_tuyen.SelectedIndexChanged
        Try
            If Loader = True Then

                If Me.cmbDot_tuyen.Text.Trim = "" Or Me.cmbNam_tuyen_sinh.Text.Trim = "" Then
                    Exit Sub
                End If
                ' Loader is cleared while the method grid is rebound, so its SelectionChanged does
                ' not run Load_DuLieu during the bind; it is set back once the DataSource is
                ' assigned, and the major lists are then loaded for the focused method.
                Loader = False
                Dim iID_dot_tuyen As Integer = CInt(Me.cmbDot_tuyen.SelectedValue)
                Dim StrSql As String = "SELECT * FROM TS_HinhThuc_TuyenSinh a INNER JOIN TS_HinhThuc_TuyenSinh_DotTuyen b ON a.ID_hinh_thuc_tuyen_sinh=b.ID_hinh_thuc_tuyen_sinh  WHERE ID_dot_tuyen=" & iID_dot_tuyen
                Dim dt_Data = mclsDM.LoadDanhMuc(StrSql)
                Me.grcNganh_PhuongAn.DataSource = dt_Data.DefaultView
                Loader = True
                Load_DuLieu()
            End If
        Catch ex As Exception
            ' Restoring the flag here keeps a failed query from leaving every gated handler
            ' disabled.
            Loader = True
        End Try
    End Sub
    Private Sub frmESS_PhuongAn_XetTuyenSinh_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim strsql As String = "SELECT DISTINCT Nam_tuyen_sinh FROM TS_DotTuyenSinh"
            Dim dt_Data = mclsDM.LoadDanhMuc(strsql)
            FillCombo(Me.cmbNam_tuyen_sinh, dt_Data)

            ' Set only after the year list is filled, so the year handler ignores that fill; it is
            ' then called directly once to load the rounds for the shown year.
            Loader = True
            cmbID_chuyen_nganh_SelectedIndexChanged(sender, e)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub grvNganh_PhuongAn_SelectionChanged(sender As System.Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles grvNganh_PhuongAn.SelectionChanged
        Try
            If Loader = False Then Exit Sub
            Load_DuLieu()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Both lists are built from the same method ID and are complementary. Example: if method 5 has
    ''' majors A and B and the catalogue holds A, B and C, grcNganh shows A and B while
    ''' grcDanhSachNganhGoc shows only C.
    ''' </summary>
    Private Sub Load_DuLieu()
        If Me.grvNganh_PhuongAn.GetFocusedDataRow Is Nothing Then Exit Sub
        Dim ID_hinh_thuc_tuyen_sinh As Integer = CInt(grvNganh_PhuongAn.GetFocusedDataRow("ID_hinh_thuc_tuyen_sinh"))
        Dim str As String = ""

        str = "SELECT a.*,b.Ma_nganh,Ten_nganh FROM TS_NganhXetTuyen_TheoLoaiXet a INNER JOIN TS_DH_Nganhxettuyen b ON a.Ma_nganh=b.Ma_nganh WHERE ID_hinh_thuc_tuyen_sinh=" & ID_hinh_thuc_tuyen_sinh & "  ORDER BY a.Ma_Nganh"
        Dim dt_Data = mclsDM.LoadDanhMuc(str)
        ' The Chon checkbox column exists only client-side; it starts as False because the Add and
        ' Delete loops apply CBool to it, which would fail on DBNull.
        dt_Data.Columns.Add("Chon", GetType(Boolean))
        For i = 0 To dt_Data.Rows.Count - 1
            dt_Data.Rows(i)("Chon") = False
        Next
        Me.grcNganh.DataSource = dt_Data.DefaultView
        str = "SELECT Ma_nganh,Ten_nganh FROM TS_DH_Nganhxettuyen  WHERE Ma_nganh not in (SELECT Ma_nganh FROM TS_NganhXetTuyen_TheoLoaiXet WHERE ID_hinh_thuc_tuyen_sinh=" & ID_hinh_thuc_tuyen_sinh & ")  ORDER BY Ma_Nganh"
        Dim dt_Data_Goc = mclsDM.LoadDanhMuc(str)
        dt_Data_Goc.Columns.Add("Chon", GetType(Boolean))
        For i = 0 To dt_Data_Goc.Rows.Count - 1
            dt_Data_Goc.Rows(i)("Chon") = False
        Next
        Me.grcDanhSachNganhGoc.DataSource = dt_Data_Goc.DefaultView
    End Sub
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Try

            If Me.grvNganh_PhuongAn.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim ID_hinh_thuc_tuyen_sinh As Integer = CInt(grvNganh_PhuongAn.GetFocusedDataRow("ID_hinh_thuc_tuyen_sinh"))
            Dim StrSql As String = ""
            Dim objDM As New DanhMuc_Bussines
            Dim i As Integer = 0
            ' Walks every row of the catalogue view, not just the focused one, and inserts one
            ' assignment per checked row.
            Dim objData As DataView = grvDanhSachNganhGoc.DataSource
            For i = 0 To objData.Count - 1
                If CBool(objData(i)("Chon")) = True Then
                    ' Trimming and doubling quotes keeps the code intact in the literal, and the N
                    ' prefix sends it as Unicode. Continuing the example, checking C inserts (5,
                    ' N'C').
                    StrSql = "INSERT TS_NganhXetTuyen_TheoLoaiXet (ID_hinh_thuc_tuyen_sinh,Ma_nganh) VALUES (" & ID_hinh_thuc_tuyen_sinh & ",N'" & objData(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "')"
                    objDM.Execute(StrSql)
                End If
            Next
            ' Reloading moves the inserted majors from the right-hand list to the assigned list
            ' and clears every checkbox.
            Load_DuLieu()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDel.Click
        Try

            ' A focused row is required, but the loop below deletes every checked row whether or
            ' not it is focused.
            If Me.grvNganh.GetFocusedDataRow Is Nothing Then Exit Sub
            Dim ID_nganh_xet_tuyen As Integer = CInt(grvNganh.GetFocusedDataRow("ID_nganh_xet_tuyen"))
            Dim StrSql As String = ""
            Dim objDM As New DanhMuc_Bussines
            Dim i As Integer = 0
            Dim objData As DataView = grvNganh.DataSource
            For i = 0 To objData.Count - 1
                If CBool(objData(i)("Chon")) = True Then
                    ' Deletion is by the assignment row's own ID, so only this method's link is
                    ' removed and the major returns to the catalogue list on reload.
                    StrSql = "DELETE TS_NganhXetTuyen_TheoLoaiXet WHERE ID_nganh_xet_tuyen=" & CInt(objData(i)("ID_nganh_xet_tuyen"))
                    objDM.Execute(StrSql)
                End If
            Next
            Load_DuLieu()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grvnganh_SelectionChanged(sender As System.Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles grvNganh.SelectionChanged
        Try
            If Loader = False Then Exit Sub
            If Me.grvNganh.GetFocusedDataRow Is Nothing Then Exit Sub
            ' The focused major's code selects the subject combinations shown in grcToHop.
            Dim str As String = grvNganh.GetFocusedDataRow("Ma_nganh").ToString.Trim
            Dim obj As New DanhMuc_Bussines
            Dim Dt_Data As DataTable = obj.Load_ToHopMon_BLL(str)
            Me.grcToHop.DataSource = Dt_Data.DefaultView
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub cmdHinhThucXet_Click(sender As Object, e As EventArgs) Handles cmdHinhThucXet.Click
        If Me.cmbDot_tuyen.Text.Trim = "" Then
            Thongbao("Hãy chọn đợt tuyển cần thiết lập!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' The round's ID and shown name are passed; ShowDialog blocks this form until the dialog
        ' closes, then the round's methods are reloaded.
        Dim frm As New frmTS_HinhThucXetTuyen(CInt(Me.cmbDot_tuyen.SelectedValue), Me.cmbDot_tuyen.Text)
        frm.ShowDialog()
        ' The handler ignores its arguments, so Nothing is passed; it reloads the methods in case
        ' the dialog changed them.
        cmbDot_tuyen_SelectedIndexChanged(Nothing, Nothing)
    End Sub
End Class
