' A Windows form for opening, editing and saving the detailed subject plan of one intake
' (ID_dot_tuyen) and school year, shown in a banded DevExpress grid. cmdOpen_Click must run first.
' It sets the shared plan fields, creates the mkhMonCT business object and loads dtLop_tin_chi,
' then HienThiKeHoach fills _dtSouce and hands it to FormatGridView. Until a plan is opened,
' SetControlForm keeps the save, plan, auto-split and print buttons disabled. Edits go through
' mkhMonCT, either from the manual scheduling dialog or from digit key presses on week columns,
' and LuuKeHoach writes them. So_top and So_lop_LT are the exception: they are written to the
' database as soon as they are typed.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraReports.Wizards3
Imports ESS.Bussines
Imports ESS.Objects

Partial Public Class frmKeHoachMonChiTietList_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is needed so that Handles clauses can attach to these items. They mix DevExpress
    ''' bar items with WinForms ToolStripMenuItems.
    ''' </summary>
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents BarLinkContainerItem1 As DevExpress.XtraBars.BarLinkContainerItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnTaoLopTinChiKhongCanTienDo As ToolStripMenuItem
    Friend WithEvents btnChuanHoaMonTinChi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTaoSuKien As ToolStripMenuItem
    Friend WithEvents btnUpdateGiaoVienTheoKeHoach As ToolStripMenuItem
    Friend WithEvents btnChuyenLopTinChiSangMonKhac As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDichChuyenTuanChoDot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnChuyenMonHocCacLopHanhChinh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTuDongLayPhong As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Only the Delete key is forwarded to mdlCommon.HandleCombo_Delkey. Every other key passes
    ''' through untouched.
    ''' </summary>
    Private Sub frmKeHoachMonChiTietList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            mdlCommon.HandleCombo_Delkey(Me)
        End If
    End Sub
    ''' <summary>
    ''' Plan-dependent buttons start disabled. The system and major combos list only rows with the
    ''' flag column equal to 1. loader becomes True once these first fills are done.
    ''' </summary>
    Private Sub frmKeHoachMonChiTiet_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetControlForm(False)
        Dim objDB As New DanhMuc_Bussines
        Dim dt As DataTable = objDB.LoadDanhMuc("Select ID_he,Ten_he from dmHe WHERE isDoi_tuong_SDH = 1")
        FillCombo(cmbID_he, dt)
        dt = objDB.LoadDanhMuc("Select ID_chuyen_nganh,Chuyen_nganh from dmChuyenNganh WHERE IsSauDaiHoc =  1")
        FillCombo(cmbChuyenNganh, dt)
        loader = True
        ' Each SetQuyenTruyCap call takes four control slots. A slot is Nothing when unused, and
        ' the same button is repeated when only one applies.
        mdlCommon.SetQuyenTruyCap(cmdAdd, cmdSave, cmdKeHoach, btnXoa)
        mdlCommon.SetQuyenTruyCap(cmdChonMon, cmdCopy, cmdKeHoach, btnXoaLopTinChi)
        mdlCommon.SetQuyenTruyCap(btnChonMonHocTuDongChuyenNganh, btnChonMonHocTuDongChuyenNganh, btnXoaTatCa, Nothing)
        mdlCommon.SetQuyenTruyCap(btnTaoLopTinChi, btnTaoLopTinChi, btnXoaLopTinChi, Nothing)
        ' Teachers and rooms are loaded once per form and bound directly. Rooms are ordered by
        ' ID_co_so and then So_phong, and ID_phong is renamed ID_phong_hoc in the bound table.
        dtGiaoVienMain = ESSConnect.Connect.SelectTableSP("PLAN_GiaoVien_SelectAll")
        dtPhongHoc = ESSConnect.Connect.SelectTable("SELECT So_phong, Suc_chua, ID_co_so, ID_phong AS ID_phong_hoc FROM dmPhongHoc ORDER BY ID_co_so, So_phong")

        grcGiaoVien.DataSource = dtGiaoVienMain
        grcPhongHoc.DataSource = dtPhongHoc

    End Sub

    ''' <summary>
    ''' The form is painted with a vertical gradient (90 degrees) from gBgColor1 to gBgColor2 across
    ''' its full size. Using disposes the brush after each paint.
    ''' </summary>
    Private Sub frmKeHoachMonChiTiet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using b As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    ''' <summary>
    ''' Creating a plan only stores ID_kh and Nam_hoc and writes a log entry. Nothing is loaded into
    ''' the grid and the controls stay disabled, so the message tells the user to press Open.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim frm As New frmLapKeHoachNamCreate
        frm.ShowDialog()
        If frm.OK Then
            mID_kh = frm.ID_kh
            mNam_hoc = frm.Nam_hoc
            SaveLog(160156, LoaiSuKien.Them, "Tạo kế hoạch năm " & mNam_hoc)
            Thongbao("Đã tạo xong kế hoạch các môn học trong năm, Bạn hãy bấm nút Mở để mở kế hoạch", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    ''' <summary>
    ''' The order matters here. mkhMonCT and dtLop_tin_chi must exist before HienThiKeHoach, which
    ''' calls the first and reads the second.
    ''' </summary>
    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        Dim frm As New frmLapKeHoachNamOpen
        Dim objKeHoachLop As New KeHoachLop_BLL
        frm.ShowDialog(objKeHoachLop)
        If frm.OK Then
            mID_dot_tuyen = frm.cmbID_dot_tuyen.SelectedValue
            mNam_hoc = frm.Nam_hoc
            mID_he = frm.ID_he
            ' A major selection that is not numeric, such as Nothing when nothing is chosen, is
            ' stored as 0.
            mID_chuyen_nganh = IIf(IsNumeric(frm.cmbID_chuyen_nganh.SelectedValue), frm.cmbID_chuyen_nganh.SelectedValue, 0)
            mID_kh = frm.ID_kh
            mkhMonCT = New KehoachMonChiTiet_BLL(mID_dot_tuyen)
            Dim mParam(0) As SqlClient.SqlParameter
            mParam(0) = New SqlClient.SqlParameter("@ID_dot_tuyen", mID_dot_tuyen)
            dtLop_tin_chi = ESSConnect.Connect.SelectTableSP("BSKT_Lop_Load_TongHop_ByDot", mParam)
            HienThiKeHoach()
            SetControlForm(True)
            grvDanhSach.ViewCaption = "KẾ HOẠCH CHI TIẾT MÔN THEO ĐỢT TS: " & frm.cmbID_dot_tuyen.Text & " NĂM " & mNam_hoc

            Dim objDanhMuc As New DanhMuc_Bussines
            ' The subject combo lists only subjects in BSKT_KeHoachMon for this intake and year.
            ' Single quotes in the year are doubled so the string literal stays intact.
            Dim dtMon As DataTable = objDanhMuc.LoadDanhMuc("SELECT DISTINCT a.ID_mon,Ten_mon + ' ('+ Ky_hieu +')' AS Ten_mon FROM dmMonHoc a INNER JOIN BSKT_KeHoachMon b ON a.ID_mon=b.ID_mon WHERE b.ID_dot_tuyen =" & frm.cmbID_dot_tuyen.SelectedValue & " AND Nam_hoc='" & Replace(mNam_hoc, "'", "''") & "' ORDER BY Ten_mon")

            ' loader is False while the subject combo is filled programmatically and set back to
            ' True afterwards.
            loader = False
            FillCombo(cmbID_mon, dtMon)
            loader = True

            ' When a system or major is known, both combos are set while loader is False.
            ' cmbID_he_SelectedIndexChanged is then called once directly, after both values are in
            ' place.
            If mID_he > 0 Or mID_chuyen_nganh > 0 Then
                loader = False
                cmbID_he.SelectedValue = mID_he
                cmbChuyenNganh.SelectedValue = mID_chuyen_nganh
                loader = True

                cmbID_he_SelectedIndexChanged(Nothing, Nothing)
            End If

            SaveLog(160156, LoaiSuKien.Sua, gobjUser.UserName + " mở kế hoạch đợt tuyển: " & frm.cmbID_dot_tuyen.Text & " năm" & mNam_hoc)
        End If
        ' These permission calls run whether or not the open dialog was confirmed.
        SetQuyenTruyCap(cmdAdd, cmdSave, cmdKeHoach, Nothing)
        SetQuyenTruyCap(cmdChonMon, cmdSave, cmdKeHoach, Nothing)
    End Sub


    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        LuuKeHoach("Lưu kế hoạch thành công")
    End Sub
    ''' <summary>
    ''' The ID_kh_mon of every selected row is collected and mkhMonCT.ThongTinKeHoachMon fetches
    ''' their plan data for the dialog. A positive So_tiet_xep_tuan overwrites So_tiet_ly_thuyet in
    ''' every fetched row; for example, pressing 3 sends 3 for each subject. 0, the default, leaves
    ''' the values as fetched.
    ''' </summary>
    Private Sub XepKeHoachThuCong(Optional ByVal So_tiet_xep_tuan As Integer = 0)
        Try
            Dim objFrm As New frmKeHoachMonChiTietXepTiet
            Dim ID_kh_mon As Integer
            Dim dt As DataTable
            Dim arrInt As New ArrayList
            Dim grc As DataTable = CType(grcDanhSach.DataSource, DataTable)
            Dim arrRowSelected As Int32() = grvDanhSach.GetSelectedRows
            For j As Integer = 0 To arrRowSelected.Length - 1
                ID_kh_mon = CInt(grvDanhSach.GetRowCellValue(arrRowSelected(j), "ID_kh_mon").ToString())
                arrInt.Add(ID_kh_mon)
            Next
            dt = mkhMonCT.ThongTinKeHoachMon(arrInt)

            If So_tiet_xep_tuan > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(i)("So_tiet_ly_thuyet") = So_tiet_xep_tuan
                Next
            End If

            objFrm.ShowDialog(dt)
            If objFrm.OK Then
                Dim dtKH As DataTable = objFrm.dtKH
                ' Each selected row is handled separately, using only the cells selected in that
                ' row.
                For j As Integer = 0 To arrRowSelected.Length - 1
                    Dim arrColumn = grvDanhSach.GetSelectedCells(arrRowSelected(j))
                    Dim ID As Integer = CInt(grvDanhSach.GetRowCellValue(arrRowSelected(j), "ID_kh_mon").ToString())
                    ' dtKH is rebuilt from its own view, and the filter is set on a view over a
                    ' copy. This keeps dtKH unfiltered with all rows for the next selected row.
                    Dim dv As DataView = dtKH.DefaultView
                    dtKH = dv.ToTable()
                    dv = dtKH.Copy.DefaultView
                    dv.RowFilter = "ID_kh_mon=" & ID
                    ' If the dialog returned no row for this ID_kh_mon, nothing is placed. The log
                    ' entry is still written.
                    If dv.Count > 0 Then
                        For i As Integer = 0 To arrColumn.Length - 1
                            Dim strColumn As String = arrColumn(i).FieldName

                            ' Only fields containing a dot are placed, and the number after the
                            ' first dot is passed. For example, field T.12 passes 12; a field with
                            ' no dot is skipped.
                            If strColumn.Split(".").Length > 1 Then
                                mkhMonCT.XepKeHoachThuCong_New(grc, dv.ToTable.Rows(0), CInt(strColumn.Split(".")(1)))
                            End If
                        Next

                    End If
                    SaveLog(160156, LoaiSuKien.Them, gobjUser.UserName + " rải tiến độ cho ngành ts " & grvDanhSach.GetRowCellValue(arrRowSelected(j), "Chuyen_nganh").ToString() & " môn " & grvDanhSach.GetRowCellValue(arrRowSelected(j), "Ten_mon").ToString())
                Next
                ' grc was handed to XepKeHoachThuCong_New for each cell. Assigning it again as the
                ' DataSource makes the grid show the table as it now stands.
                grcDanhSach.DataSource = grc
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The plan is reloaded through mkhMonCT for mID_kh, so mkhMonCT must already exist. On any
    ''' exception a message box is shown and the grid is not reformatted.
    ''' </summary>
    Private Sub HienThiKeHoach()
        Try
            Dim dt As DataTable = mkhMonCT.Baocao_KehoachMon_Chitiet_new2(mID_kh)
            _dtSouce = dt
            Dim strCriteria As String = ""
            If Not (grvDanhSach.ActiveFilter Is Nothing AndAlso Not grvDanhSach.ActiveFilterEnabled) OrElse grvDanhSach.ActiveFilter.Expression <> "" Then
                strCriteria = DevExpress.Data.Filtering.CriteriaToWhereClauseHelper.GetDataSetWhere(grvDanhSach.ActiveFilterCriteria)
            End If

            For Each dr As DataRow In _dtSouce.Rows
                ' Rows get the isCheckGen flag only if the column exists. If dtLop_tin_chi is
                ' Nothing, every flag stays False.
                If _dtSouce.Columns.Contains("isCheckGen") Then
                    dr("isCheckGen") = False
                    If dtLop_tin_chi IsNot Nothing Then
                        ' A subject is flagged when any loaded credit class has the same subject
                        ' and system, and its comma list ID_chuyen_nganhs holds this major's ID.
                        Dim arr As DataRow() = dtLop_tin_chi.Select("ID_mon=" & dr("ID_mon") & " AND ID_he = " & dr("ID_he") & " AND ',' + ID_chuyen_nganhs + ',' LIKE '%," & dr("ID_chuyen_nganh") & ",%'")
                        If arr.Length > 0 Then
                            dr("isCheckGen") = True
                        End If
                    End If
                End If

            Next

            FormatGridView(_dtSouce)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' The new band is attached to parentBand when one is given. Otherwise the caller must add the
    ''' returned band to the view itself.
    ''' </summary>
    Private Function CreatGridBand(ByVal Caption As String, Optional ByVal rowCount As Integer = 1, Optional ByVal parentBand As GridBand = Nothing) As GridBand
        Dim gBand As New GridBand
        gBand.Caption = Caption
        gBand.RowCount = rowCount
        gBand.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        If Not IsNothing(parentBand) Then parentBand.Children.Add(gBand)
        Return gBand
    End Function
    ''' <summary>
    ''' The column is added to the view's Columns before OwnerBand is assigned. Group summaries and
    ''' BestFit are applied only when creatSum is True.
    ''' </summary>
    Private Function CreateGridColumn(ByVal Caption As String, ByVal FieldName As String, ByVal gridView As GridView, ByVal ownerBand As GridBand, Optional ByVal hAligment As HorzAlignment = HorzAlignment.Center, Optional ByVal creatSum As Boolean = True) As BandedGridColumn
        Dim col As New BandedGridColumn
        col.Caption = Caption
        col.FieldName = FieldName
        gridView.Columns.Add(col)
        col.OwnerBand = ownerBand
        col.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        col.AppearanceHeader.TextOptions.WordWrap = WordWrap.Wrap
        col.Visible = True
        If creatSum Then
            Dim groupsum As New GridGroupSummaryItem
            groupsum.FieldName = FieldName
            groupsum.Tag = FieldName

            ' Any field name containing "T." anywhere gets a Custom summary, so the view's custom
            ' summary event supplies its value. Tag carries the field name. All other fields use a
            ' plain Sum.
            If FieldName.Contains("T.") Then
                groupsum.SummaryType = DevExpress.Data.SummaryItemType.Custom
            Else
                groupsum.SummaryType = DevExpress.Data.SummaryItemType.Sum
            End If

            groupsum.ShowInGroupColumnFooter = col
            gridView.GroupSummary.Add(groupsum)
            col.BestFit()
        End If
        Return col
    End Function
    ''' <summary>
    ''' After a successful save, mkhMonCT is replaced by a new object for the same intake, so later
    ''' edits start fresh. If LuuKeHoach throws, the old object is kept and the error text is shown.
    ''' </summary>
    Private Sub LuuKeHoach(Optional ByVal Noi_dung As String = "Lưu kế hoạch thành công")
        Try
            mkhMonCT.LuuKeHoach()
            mkhMonCT = New KehoachMonChiTiet_BLL(mID_dot_tuyen)
            Thongbao(Noi_dung, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            SaveLog(160156, LoaiSuKien.Sua, gobjUser.UserName & " lưu kế hoạch đợt ts " & mID_dot_tuyen & " năm" & mNam_hoc)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    Private Sub SetControlForm(flag As Boolean)
        cmdSave.Enabled = flag
        cmdKeHoach.Enabled = flag
        cmdChiaTietTuDong.Enabled = flag
        cmdPrint.Enabled = flag
    End Sub

    ''' <summary>
    ''' Cancelling every collapse, together with ExpandAllGroups in EndGrouping, keeps all groups
    ''' expanded.
    ''' </summary>
    Private Sub grvDanhSach_GroupRowCollapsing(sender As Object, e As RowAllowEventArgs) Handles grvDanhSach.GroupRowCollapsing
        Try
            e.Allow = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub grvDanhSach_EndGrouping(sender As Object, e As EventArgs) Handles grvDanhSach.EndGrouping
        Try
            Dim gv As GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            gv.ExpandAllGroups()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A single digit key (0 to 9) acts on the focused column. In a "T." column it opens manual
    ''' scheduling with that digit as periods per week; 0 means no override. In So_top or So_lop_LT,
    ''' after confirmation, the digit is written to BSKT_KehoachMon at once, apart from LuuKeHoach,
    ''' and then copied into the grid cell.
    ''' </summary>
    Private Sub grvDanhSach_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grvDanhSach.KeyPress
        Try
            If IsNumeric(e.KeyChar.ToString()) Then
                If grvDanhSach.FocusedColumn.FieldName.Contains("T.") Then
                    XepKeHoachThuCong(CByte(e.KeyChar.ToString()))
                ElseIf grvDanhSach.FocusedColumn.FieldName = "So_top" Then
                    If MessageBox.Show("Xác nhận cập nhập số lớp thực hành", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ESSConnect.Connect.Execute("UPDATE BSKT_KehoachMon SET So_top = " & CByte(e.KeyChar.ToString()) & " WHERE ID_kh_mon = " & grvDanhSach.GetFocusedDataRow()("ID_kh_mon"))
                        grvDanhSach.SetRowCellValue(grvDanhSach.FocusedRowHandle, "So_top", CByte(e.KeyChar.ToString()))
                    End If

                ElseIf grvDanhSach.FocusedColumn.FieldName = "So_lop_LT" Then
                    If MessageBox.Show("Xác nhận cập nhập số lớp lý thuyết", "Xác nhận", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ESSConnect.Connect.Execute("UPDATE BSKT_KehoachMon SET So_lop_LT = " & CByte(e.KeyChar.ToString()) & " WHERE ID_kh_mon = " & grvDanhSach.GetFocusedDataRow()("ID_kh_mon"))
                        grvDanhSach.SetRowCellValue(grvDanhSach.FocusedRowHandle, "So_lop_LT", CByte(e.KeyChar.ToString()))
                    End If
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
