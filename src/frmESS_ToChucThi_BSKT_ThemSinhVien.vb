' Lets the user pick students by moving them between two grids: selecting a class node in trvLop
' fills the left grid (grvDanhSach) with that class's students, leaving out anyone already in the
' right grid (grvDanhSachChon) or in the caller's mdvDaChon view. cmdAdd and cmdRemove move the
' rows ticked in the Chon column from one grid's table to the other's, and optAll and chkAll2 set
' Chon on every row of one grid. cmdThemSV copies the right grid's rows into Me.Tag as a DataTable
' and closes the form, so the caller reads Tag after closing. Both grids are cast to DataViews
' with ID_thi_sinh and Chon columns, so they must be bound that way.
Imports DevExpress.XtraBars
Imports ESS.Bussines
Imports ESS.Objects.ESSAdmin
Imports ESSReports
Imports DevExpress.XtraSplashScreen

Public Class frmESS_ToChucThi_BSKT_ThemSinhVien
    Dim Loader As Boolean = False

    Dim mID_lop_bskt As Integer = 0

    Dim mID_mon As Integer = 0
    Private mID_dot_tuyen As Integer = 0
    Dim clsLopTC As ESS.Bussines.DanhSachLop_Bussines
    ''' <summary>
    ''' Caller's view of students to exclude from every loaded class; setting its Sort below also
    ''' reorders the caller's own view, since the same object is shared.
    ''' </summary>
    Private mdvDaChon As DataView

    ''' <summary>
    ''' ID_mon and ID_dot_tuyen decide which tree selections load any students; dvDaChon may be
    ''' Nothing, and then nothing is excluded on its account.
    ''' </summary>
    Public Sub New(ID_mon As Integer, ID_dot_tuyen As Integer, dvDaChon As DataView)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mID_mon = ID_mon
        Me.mID_dot_tuyen = ID_dot_tuyen
        Me.mdvDaChon = dvDaChon
    End Sub

    Private Sub frmESS_DanhSachSinhVienLopTinChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Loader = True
    End Sub

    Private Sub trvLopTinChi_Select() Handles trvLop.TreeNodeSelected_
        Me.Cursor = Cursors.WaitCursor
        Try
            mID_lop_bskt = trvLop.ID_lop_bskt
            ' Students load only for a real class (ID above 0) whose subject equals mID_mon while
            ' the tree's period combo equals mID_dot_tuyen; any other selection empties the left
            ' grid.
            If (mID_lop_bskt > 0 AndAlso trvLop.ID_mon = mID_mon) And trvLop.cmbID_dot_tuyen.SelectedValue = mID_dot_tuyen Then
                Dim strID_donVi As String = gobjUser.ID_dv
                Dim strMa_SV As String = ""
                ' A new business object is built for each selection, tied to the selected class
                ' id, so the list always comes from the current node.
                clsLopTC = New ESS.Bussines.DanhSachLop_Bussines(mID_lop_bskt)

                Dim dt As DataTable

                Dim dv As DataView = CType(grvDanhSachChon.DataSource, DataView)

                dt = clsLopTC.Danh_sach_sinh_vien()

                'Xử lý loại bỏ các sinh viên đã chọn khỏi danh sách
                If Not dv Is Nothing Then
                    If dv.Count > 0 Then
                        ' DataView.Find searches on the sort key, so the view is sorted by
                        ' ID_thi_sinh first; Find returns a negative index when there is no match.
                        dv.Sort = "ID_thi_sinh"
                        ' Runs backwards so removing row i does not shift the rows still to be
                        ' checked.
                        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                            If dv.Find(dt.Rows(i)("ID_thi_sinh")) >= 0 Then
                                dt.Rows.Remove(dt.Rows(i))
                            End If
                        Next
                    End If
                End If

                'Loại bỏ danh sách sinh viên đã tồn tại ở kỳ thi chính 
                If Not Me.mdvDaChon Is Nothing Then
                    If Me.mdvDaChon.Count > 0 Then
                        ' The same backward removal, this time against students already taken for
                        ' the main exam.
                        Me.mdvDaChon.Sort = "ID_thi_sinh"
                        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                            If Me.mdvDaChon.Find(dt.Rows(i)("ID_thi_sinh")) >= 0 Then
                                dt.Rows.Remove(dt.Rows(i))
                            End If
                        Next
                    End If
                End If
                grcDanhSach.DataSource = dt.DefaultView
                ' RowCount is read after binding, so the caption counts only the rows left after
                ' both filters.
                grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: " & grvDanhSach.RowCount.ToString
            Else
                grcDanhSach.DataSource = Nothing
                grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: 0"
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        ' Only rows visible through the view are set; the value is the new checkbox state.
        Dim dv As DataView = CType(grvDanhSach.DataSource, DataView)
        If Not dv Is Nothing Then
            For i As Integer = 0 To dv.Count - 1
                dv(i)("Chon") = optAll.Checked
            Next
        End If
    End Sub

    Private Sub cmdChonThiSinhThuCong_Click(sender As Object, e As EventArgs) Handles cmdThemSV.Click
        Try

            Dim dvSVDaDangKy As DataView = CType(grvDanhSachChon.DataSource, DataView)
            ' This sort also changes the order the right grid shows, since it is the grid's own
            ' view.
            dvSVDaDangKy.Sort = "Ma_ho_so"

            ' ToTable keeps the view's order, so the caller gets the list sorted by record code.
            Me.Tag = dvSVDaDangKy.ToTable

            Me.Close()

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            ' In Finally, so any open splash form is closed on both the success and the error
            ' path.
            SplashScreenManager.CloseForm(False)
        End Try
    End Sub

    Private Sub chkAll2_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll2.CheckedChanged
        Dim dv As DataView = CType(grvDanhSachChon.DataSource, DataView)
        If Not dv Is Nothing Then
            For i As Integer = 0 To dv.Count - 1
                dv(i)("Chon") = chkAll2.Checked
            Next
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            Dim dv As New DataView
            Dim dv1 As New DataView
            Dim count As Integer = 0

            dv = CType(grvDanhSach.DataSource, DataView)
            dv1 = CType(grvDanhSachChon.DataSource, DataView)
            ' When the right grid is not yet bound, an empty clone of the left table's schema is
            ' used, so copied ItemArrays match its columns.
            If dv1 Is Nothing Then dv1 = dv.Table.Clone.DefaultView
            ' Sorted for Find, so a ticked student already on the right is skipped and stays on
            ' the left.
            dv1.Sort = "ID_thi_sinh"
            ' Backwards because Delete drops the row from the view, shifting later indexes; with 5
            ' rows and rows 1 and 3 ticked, row 3 goes first and row 1 keeps its index.
            For i As Integer = dv.Count - 1 To 0 Step -1


                If CType(dv(i)("Chon"), Boolean) AndAlso dv1.Find(dv(i)("ID_thi_sinh")) < 0 Then
                    Dim nRow As DataRow = dv1.Table.NewRow
                    nRow.ItemArray = dv(i).Row.ItemArray
                    dv1.Table.Rows.Add(nRow)
                    dv(i).Row.Delete()
                    count = count + 1
                End If

            Next

            If count > 0 Then
                ' AcceptChanges removes the deleted rows from the tables for good, so the counts
                ' below exclude them.
                dv.Table.AcceptChanges()
                dv1.Table.AcceptChanges()
                ' The right grid is rebound to a new table copied from dv1; e.g. 5 rows on the
                ' left and 2 ticked give captions of 3 and the right's old count plus 2.
                grcDanhSachChon.DataSource = dv1.ToTable
                grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: " & dv.Count
                grvDanhSachChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & dv1.Count

            Else
                mdlMsg.Thongbao("Bạn hãy chọn sinh viên để thêm ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Try
            Dim dv As New DataView
            Dim dv1 As New DataView
            Dim count As Integer = 0

            dv = CType(grvDanhSach.DataSource, DataView)
            dv1 = CType(grvDanhSachChon.DataSource, DataView)
            ' With no right-grid data there is nothing to move back.
            If dv1 Is Nothing Then Exit Sub

            For i As Integer = dv1.Count - 1 To 0 Step -1

                ' There is no Find check here; every ticked row is appended to the end of the left
                ' table.
                If CType(dv1(i)("Chon"), Boolean) Then
                    Dim nRow As DataRow = dv.Table.NewRow
                    nRow.ItemArray = dv1(i).Row.ItemArray
                    dv.Table.Rows.Add(nRow)
                    dv1(i).Row.Delete()
                    count += 1
                End If
            Next

            ' The left grid keeps its existing binding, so only the captions are refreshed after
            ' committing.
            If count > 0 Then
                dv.Table.AcceptChanges()
                dv1.Table.AcceptChanges()

                grvDanhSach.ViewCaption = "TỔNG SỐ SINH VIÊN: " & dv.Count
                grvDanhSachChon.ViewCaption = "TỔNG SỐ SINH VIÊN: " & dv1.Count

            Else
                mdlMsg.Thongbao("Bạn hãy chọn sinh viên để xoá ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
