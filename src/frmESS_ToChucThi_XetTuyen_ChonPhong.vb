' Splits a total number of candidates into exam rooms that each hold at most the number typed in
' txtMaxphong, and shows one grid row per room. The user then picks a physical room for each row
' from a look-up filled from dmPhongHoc. On confirmation, the edited rows are handed back to the
' caller through Tag. The caller must use the ShowDialog overload so that the total and the naming
' mode are set before Load builds the first grid.
Imports ESSConnect
Public Class frmESS_ToChucThi_XetTuyen_ChonPhong

    Private mTong_sinh_vien As Integer
    Private So_phong As Integer = 0
    Private isPhan_phong_xet_tuyen As Boolean = False

    Public Overloads Sub ShowDialog(Tong_sinh_vien As Integer, isPhan_phong_xet_tuyen As Boolean)
        mTong_sinh_vien = Tong_sinh_vien
        Me.isPhan_phong_xet_tuyen = isPhan_phong_xet_tuyen
        Me.ShowDialog()
    End Sub

    Private Sub frmESS_ToChucThi_XetTuyen_ChonPhong_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable

        dt = Connect.SelectTable("SELECT ID_phong, So_phong FROM dmPhongHoc")
        RepositoryItemLookUpEdit1.DataSource = dt

        GenPhong()

        ' Closing through the window frame leaves Tag as Nothing, so the caller gets a table only
        ' from cmdChon.
        Me.Tag = Nothing
    End Sub

    Private Sub GenPhong()
        Dim Tong_sinh_vien As Integer = mTong_sinh_vien
        Dim So_TS_phong As Integer
        ' A non-numeric or non-positive maximum leaves the grid and So_phong as they were.
        If Not Integer.TryParse(txtMaxphong.Text, So_TS_phong) OrElse So_TS_phong <= 0 Then Exit Sub
        If Tong_sinh_vien > So_TS_phong Then
            ' Room count is the ceiling of total over maximum: 50 candidates with a maximum of 20
            ' gives Fix(2.5) = 2, plus one for the remainder of 10, so 3 rooms.
            So_phong = Fix(Tong_sinh_vien / So_TS_phong)
            If Tong_sinh_vien Mod So_TS_phong <> 0 Then So_phong += 1
        Else
            So_phong = 1
        End If
        ' Ceiling of the average, so 50 over 3 rooms gives 17 per room and the last room takes the rest, 16.
        Dim So_thi_sinh As Integer = CInt(Math.Ceiling(Tong_sinh_vien / So_phong))

        Dim dt As New DataTable()

        dt.Columns.Add("Ten_phong_thi", GetType(String))
        dt.Columns.Add("ID_phong", GetType(Integer))
        dt.Columns.Add("So_phong", GetType(String))
        dt.Columns.Add("So_thi_sinh", GetType(Integer))

        For i As Integer = 1 To So_phong
            Dim dr As DataRow = dt.NewRow()
            If isPhan_phong_xet_tuyen Then
                ' In this mode names are zero-padded ("01") only when there are fewer than 10
                ' rooms; otherwise the plain number is stored.
                dr("Ten_phong_thi") = IIf(So_phong < 10, i.ToString("D2"), i)
            Else
                dr("Ten_phong_thi") = "P " & i
            End If
            ' An ID_phong of 0 marks a row with no room chosen yet, which cmdChon refuses.
            dr("ID_phong") = 0
            If i = So_phong Then
                dr("So_thi_sinh") = Tong_sinh_vien - So_thi_sinh * (i - 1)
            Else
                dr("So_thi_sinh") = So_thi_sinh
            End If
            dr("So_phong") = ""
            dt.Rows.Add(dr)
        Next
        grcDanhSach.DataSource = dt
    End Sub

    Private Sub cmdChon_Click(sender As Object, e As EventArgs) Handles cmdChon.Click
        Try
            ' ToTable builds a separate table from the view's rows, so the caller gets the edited
            ' values.
            Dim dt As DataTable = DirectCast(grvDanhSach.DataSource, DataView).ToTable()

            For i As Integer = 0 To dt.Rows.Count - 1
                ' The first unassigned row shows a message and keeps the dialog open with Tag
                ' unchanged.
                If dt.Rows(i)("ID_phong") = 0 Then
                    Thongbao("Vui lòng chọn địa điểm phòng thi đầy đủ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            Next
            Me.Tag = dt
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Tag = Nothing
        Me.Close()
    End Sub

    Private Sub grcDanhSach_Click(sender As Object, e As EventArgs) Handles grcDanhSach.Click

    End Sub

    Private Sub txtMaxphong_Leave(sender As Object, e As EventArgs) Handles txtMaxphong.Leave
        ' Rebuilding replaces the grid's table, so rooms already picked are lost.
        GenPhong()
    End Sub

    Private Sub RepositoryItemLookUpEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemLookUpEdit1.EditValueChanged
        Dim src As DevExpress.XtraEditors.LookUpEdit = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)
        Dim drv As DataRowView = TryCast(src.Properties.GetDataSourceRowByKeyValue(src.EditValue), DataRowView)
        ' A cleared look-up has no row: the room name is left as it is.
        If drv Is Nothing Then Exit Sub
        Dim So_phong As String = drv("So_phong").ToString
        ' Copies the chosen room's number text into the focused row.
        grvDanhSach.SetFocusedRowCellValue("So_phong", So_phong)
    End Sub
End Class
