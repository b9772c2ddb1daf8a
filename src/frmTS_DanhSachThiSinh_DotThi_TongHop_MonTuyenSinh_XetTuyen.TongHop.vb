Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports ESS.Bussines
Imports ESSUtility
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
    Inherits Form

    ''' <summary>
    ''' Builds the candidate list for the chosen year, programme and round, with one row per
    ''' candidate and one set of mark columns per exam subject. It then applies the pass, fail and
    ''' total filters and the optional sort before binding the grid. Nothing runs while Loader is
    ''' False.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        If Not Loader Then Exit Sub
        ' Starting with 1=1 lets every condition be appended as AND, and leaves all rows visible
        ' when no threshold is entered.
        Dim str As String = "1=1"
        ' Collects the fail-mark conditions joined with OR. While it stays empty, nothing is
        ' appended to str at the end, so the fail filter is simply off.
        Dim str_khongdat As String = ""
        ' Holds the subject query picked by the round choice below. Its rows decide which mark
        ' columns dt and the grid get, and in what order.
        Dim str_dot_thi As String = ""

        ' Round 0 stands for every round of the chosen year and programme. The round condition is
        ' left out of the subject query and Dot_thi is reported as 0, so DISTINCT merges a subject
        ' held in several rounds into one column.
        If TreeView_TuyenSinh1.Dot_thi = 0 Then
            ' The selection is copied into form fields so that the per-subject loads further down
            ' use the same year, programme and round as the subject query.
            mID_he = TreeView_TuyenSinh1.ID_he
            mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh
            ' Zero is passed on unchanged to the per-subject load in the second loop, in line with
            ' the 0 that the query reports as Dot_thi.
            mDot_thi = 0
            ' The ORDER BY fixes the order of the subject columns built below.
            str_dot_thi = "SELECT distinct a.Nam_tuyen_sinh,0 Dot_thi,a.ID_he,tc.ID_mon,m.Ten_mon,m.Mon_chuyen_nganh,m.Thu_tu_hien_thi FROM TS_ToChucThi tc" &
                       " inner join TS_ToChucThiChiTiet_GanPhong p on tc.ID_thi_TS=p.ID_thi_TS" &
                       " inner join TS_ToChucThiChiTiet bb on p.ID_thi_TS_chi_tiet=bb.ID_thi_TS_chi_tiet" &
                       " inner join TS_DotThi_ChuyenNganh a on a.Dot_thi=tc.Dot_thi and a.ID_he=tc.ID_he and a.Nam_tuyen_sinh=tc.Nam_tuyen_sinh" &
                       " inner join TS_MonThi m ON tc.ID_mon=m.ID" &
                       " WHERE a.ID_he= " & mID_he & " and a.Nam_tuyen_sinh= " & mNam_tuyen_sinh & " ORDER BY m.Thu_tu_hien_thi,tc.ID_mon,Ten_mon"
        Else
            ' Same three fields as in the all-rounds branch, here with the round taken from the
            ' tree.
            mID_he = TreeView_TuyenSinh1.ID_he
            mDot_thi = TreeView_TuyenSinh1.Dot_thi
            mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh

            ' The inner joins keep only subjects whose exam has a room-assignment row with a
            ' matching detail row, so a subject with no assigned room gets no column. With the
            ' round fixed, DISTINCT leaves one row per subject.
            str_dot_thi = "SELECT distinct a.Nam_tuyen_sinh,a.Dot_thi,a.ID_he,tc.ID_mon,m.Ten_mon,m.Mon_chuyen_nganh,m.Thu_tu_hien_thi FROM TS_ToChucThi tc" &
                       " inner join TS_ToChucThiChiTiet_GanPhong p on tc.ID_thi_TS=p.ID_thi_TS" &
                       " inner join TS_ToChucThiChiTiet bb on p.ID_thi_TS_chi_tiet=bb.ID_thi_TS_chi_tiet" &
                       " inner join TS_DotThi_ChuyenNganh a on a.Dot_thi=tc.Dot_thi and a.ID_he=tc.ID_he and a.Nam_tuyen_sinh=tc.Nam_tuyen_sinh" &
                       " inner join TS_MonThi m ON tc.ID_mon=m.ID" &
                       " WHERE a.Dot_thi=" & mDot_thi & " and a.ID_he= " & mID_he & " and a.Nam_tuyen_sinh= " & mNam_tuyen_sinh & " ORDER BY m.Thu_tu_hien_thi,tc.ID_mon,Ten_mon"
        End If


        ' A fresh business object on each click. It is used only by the per-subject loads in the
        ' second loop.
        objDanhSach = New DanhSachThiSinh_Bussines()

        ' dt is rebuilt on every click and holds one row per candidate; subject columns are added
        ' to it in the loop below.
        Dim dt As New DataTable()

        ' These fixed columns are filled from the first subject result that mentions a candidate.
        ' Several names are also used by the print handlers' sort strings (Sort_ChuyenNganh,
        ' Chuyen_nganh, Ten, Ho_dem, So_bao_danh, isDoiTuongUuTien, isMienThiNN), so renaming one
        ' breaks those sorts.
        dt.Columns.Add("ID_thi_sinh", GetType(String))
        dt.Columns.Add("Khoi_thi", GetType(String))
        dt.Columns.Add("Nhom_nganh", GetType(String))
        dt.Columns.Add("Ma_ho_so", GetType(String))
        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_dem", GetType(String))
        dt.Columns.Add("Ten", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))
        ' Typed as Date, so the raw source value is stored at row creation instead of its text. An
        ' empty source value is kept as DBNull.
        dt.Columns.Add("Ngay_sinh", GetType(Date))
        dt.Columns.Add("Ngay_sinh_noi_sinh", GetType(String))
        dt.Columns.Add("Gioi_tinh", GetType(String))
        dt.Columns.Add("Ho_khau", GetType(String))
        dt.Columns.Add("Khu_vuc", GetType(String))
        dt.Columns.Add("Dan_toc", GetType(String))
        dt.Columns.Add("CMND", GetType(String))
        dt.Columns.Add("Co_quan_cong_tac", GetType(String))
        dt.Columns.Add("Dia_chi_co_quan", GetType(String))
        dt.Columns.Add("Dia_chi_tt", GetType(String))
        dt.Columns.Add("Email", GetType(String))
        dt.Columns.Add("Ten_co_so_dao_tao", GetType(String))
        dt.Columns.Add("Chuyen_nganh_tot_nghiep", GetType(String))
        dt.Columns.Add("Nam_tot_nghiep", GetType(String))
        dt.Columns.Add("Ten_trinh_do", GetType(String))
        dt.Columns.Add("Chuc_vu", GetType(String))
        dt.Columns.Add("Dia_chi_noi_sinh", GetType(String))
        dt.Columns.Add("Dien_thoai_di_dong", GetType(String))
        dt.Columns.Add("Dia_chi_bao_tin", GetType(String))
        dt.Columns.Add("Co_so_dao_tao", GetType(String))
        dt.Columns.Add("Ten_tinh", GetType(String))
        dt.Columns.Add("Ten_huyen", GetType(String))
        ' Integer, filled with the raw source value in the same way as Ngay_sinh.
        dt.Columns.Add("ID_chuyen_nganh", GetType(Integer))
        dt.Columns.Add("Chuyen_nganh", GetType(String))
        dt.Columns.Add("Ten_chuyen_nganh", GetType(String))
        ' String, filled from the source's Sort_TT, so it sorts as text. A Sort_TT of 10 therefore
        ' comes before 9 in every sort that names this column.
        dt.Columns.Add("Sort_ChuyenNganh", GetType(String))
        ' Boolean, so the DESC in the sort strings puts priority candidates ahead of others with
        ' the same total, and the next column does the same for exempt candidates.
        dt.Columns.Add("isDoiTuongUuTien", GetType(Boolean))
        dt.Columns.Add("isMienThiNN", GetType(Boolean))
        dt.Columns.Add("Ten_doi_tuong", GetType(String))
        dt.Columns.Add("Ten_doi_tuong_NN", GetType(String))
        dt.Columns.Add("Ten_dia_diem_thi", GetType(String))
        ' Written only for priority candidates. Every other row keeps DBNull here.
        dt.Columns.Add("Ghi_chu", GetType(String))


        ' Each subject row becomes a set of dt columns whose names carry its ID_mon. A second row
        ' with the same id would make Columns.Add throw on the duplicate name.
        dvMon = clsDM.DanhMuc_Load(str_dot_thi).DefaultView
        '-------THÊM CỘT THEO MÔN THI
        Dim _position_col As Double = 10
        ' First pass over the subjects: it shapes dt and the grid and builds the pass and fail
        ' conditions, in the order the query returns. No candidate data is read yet.
        For mon_thi As Integer = 0 To dvMon.Count - 1
            ' Subject id 2 is handled as the foreign language throughout this method. Its mark
            ' column is text, it gets the ×10 priority columns, and it is left out of Tong_diem.
            If dvMon(mon_thi)("ID_mon") = 2 Then 'NGOẠI NGỮ 
                ' Both per-subject columns follow the Mon_thi plus ID_mon naming used for every
                ' subject. The under-5 print handler builds its filter names the same way.
                dt.Columns.Add("Mon_thi" & dvMon(mon_thi)("ID_mon"), GetType(String))
                ' Mon_thi_in holds the printed text of the mark, which is a formatted number, X or
                ' MT. It is never used in the filters.
                dt.Columns.Add("Mon_thi_in" & dvMon(mon_thi)("ID_mon"), GetType(String))
                ' A blank or non-numeric threshold adds no language condition. With 50 entered,
                ' the text added is AND ((isMienThiNN=0 AND Mon_thi2 >=50) OR isMienThiNN=1).
                If txtDiem_TA.Text.Trim <> "" AndAlso IsNumeric(txtDiem_TA.Text.Trim) AndAlso IsNumeric(dvMon(mon_thi)("ID_mon").ToString) Then
                    ' An exempt candidate passes the language threshold whatever the mark. Any
                    ' other candidate needs Mon_thi2 at or above it.
                    str = str & " AND ((isMienThiNN=0 AND Mon_thi" & dvMon(mon_thi)("ID_mon").ToString & " >=" & CDbl(txtDiem_TA.Text.Trim) & ") OR isMienThiNN=1)"
                End If
            Else
                ' Double, so the pass and fail comparisons on these columns are numeric.
                dt.Columns.Add("Mon_thi" & dvMon(mon_thi)("ID_mon"), GetType(Double))
                dt.Columns.Add("Mon_thi_in" & dvMon(mon_thi)("ID_mon"), GetType(String))
                ' Every non-language subject must reach the pass mark, so these conditions are
                ' joined with AND. A subject with no mark fails the comparison and drops the
                ' candidate, because DataView comparisons against DBNull are not true.
                If txtDiem_dat.Text.Trim <> "" AndAlso IsNumeric(txtDiem_dat.Text.Trim) AndAlso IsNumeric(dvMon(mon_thi)("ID_mon").ToString) Then
                    ' For subject 3 and a pass mark of 5, this appends AND Mon_thi3 >=5.
                    str = str & " AND Mon_thi" & dvMon(mon_thi)("ID_mon").ToString & " >=" & CDbl(txtDiem_dat.Text.Trim)
                End If
                ' The fail mark works the other way: a candidate is kept when any non-language
                ' subject is below it. These conditions are joined with OR and added as one
                ' bracketed group at the end.
                If txtDiem_khongdat.Text.Trim <> "" AndAlso IsNumeric(txtDiem_khongdat.Text.Trim) AndAlso IsNumeric(dvMon(mon_thi)("ID_mon").ToString) Then
                    ' The first fail condition is written without a leading OR, so the bracketed
                    ' group added at the end parses.
                    If str_khongdat = "" Then
                        str_khongdat = "Mon_thi" & dvMon(mon_thi)("ID_mon").ToString & " <" & CDbl(txtDiem_khongdat.Text.Trim)
                    Else
                        str_khongdat = str_khongdat & " OR Mon_thi" & dvMon(mon_thi)("ID_mon").ToString & " <" & CDbl(txtDiem_khongdat.Text.Trim)
                    End If
                End If

            End If

            ' CBool needs a value in Mon_chuyen_nganh. An empty flag throws here, outside any Try,
            ' and ends the click before the grid is bound.
            If CBool(dvMon(mon_thi)("Mon_chuyen_nganh")) Then
                ' Mon_thi_cn_ut holds the subject's priority points and Mon_thi_cn holds the mark
                ' plus those points. Mon_thi_cn is what a specialised subject adds to Tong_diem.
                dt.Columns.Add("Mon_thi_cn_ut" & dvMon(mon_thi)("ID_mon").ToString, GetType(Double))
                dt.Columns.Add("Mon_thi_cn" & dvMon(mon_thi)("ID_mon").ToString, GetType(Double))
            End If

            If dvMon(mon_thi)("ID_mon") = 2 Then 'NGOẠI NGỮ 
                ' Language extras: Mon_thi_ta_ut is a Double for the priority times ten, while
                ' Mon_thi_TA is a String so it can hold either a number or MT.
                dt.Columns.Add("Mon_thi_ta_ut" & dvMon(mon_thi)("ID_mon").ToString, GetType(Double))
                dt.Columns.Add("Mon_thi_TA" & dvMon(mon_thi)("ID_mon").ToString, GetType(String))
            End If

            ' Grid columns survive between clicks, so each one is created only when its name is
            ' missing. The priority and total columns are checked only when the mark column itself
            ' is new, and an existing column keeps its earlier position.
            If grvDanhSachThiChon.Columns("Mon_thi" & dvMon(mon_thi)("ID_mon").ToString) Is Nothing Then
                ' The mark column gets a shaded, centred cell and a wrapped, centred header. The
                ' priority and total columns below copy the same look.
                Dim fld = New GridColumn()
                fld.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
                fld.AppearanceCell.Options.UseBackColor = True
                fld.AppearanceCell.Options.UseTextOptions = True
                fld.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                fld.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                fld.AppearanceHeader.Options.UseTextOptions = True
                fld.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                fld.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                fld.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                ' The caption is set only when the column is created, so a later click after a
                ' subject has been renamed keeps the old caption.
                fld.Caption = dvMon(mon_thi)("Ten_mon").ToString
                ' FieldName binds the grid column to the dt column of the same name. Name is set
                ' to the same text.
                fld.FieldName = "Mon_thi" & dvMon(mon_thi)("ID_mon").ToString
                fld.Name = "Mon_thi" & dvMon(mon_thi)("ID_mon").ToString
                ' The language mark is a whole number, so it is shown without decimals.
                If dvMon(mon_thi)("ID_mon") = 2 Then 'Tiếng Anh
                    fld.DisplayFormat.FormatString = "n0"
                Else
                    fld.DisplayFormat.FormatString = "n2"
                End If

                fld.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Editing is allowed, but Tong_diem is a plain column computed during the merge.
                ' Changing a mark in the grid therefore does not change the total.
                fld.OptionsColumn.AllowEdit = True
                fld.Visible = True
                ' _position_col starts at 10 and is raised before use, so the first new column
                ' gets visible index 11 and each later one the next index. Columns already in the
                ' grid do not use up an index.
                _position_col = _position_col + 1
                fld.VisibleIndex = _position_col
                fld.Width = 120
                ' Each mark column shows a footer sum with two decimals, for example SUM=134.50.
                fld.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                fld.SummaryItem.FieldName = "Mon_thi" & dvMon(mon_thi)("ID_mon").ToString
                fld.SummaryItem.DisplayFormat = "SUM={0:n2}"
                grvDanhSachThiChon.Columns.Add(fld)

                ' Created in the same pass as the mark column, so a specialised subject's columns
                ' appear as mark, then priority, then total.
                If CBool(dvMon(mon_thi)("Mon_chuyen_nganh")) Then
                    If grvDanhSachThiChon.Columns("Mon_thi_cn_ut" & dvMon(mon_thi)("ID_mon").ToString) Is Nothing Then
                        Dim _colsTotal_uu_tien = New GridColumn()
                        _colsTotal_uu_tien.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
                        _colsTotal_uu_tien.AppearanceCell.Options.UseBackColor = True
                        _colsTotal_uu_tien.AppearanceCell.Options.UseTextOptions = True
                        _colsTotal_uu_tien.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal_uu_tien.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                        _colsTotal_uu_tien.AppearanceHeader.Options.UseTextOptions = True
                        _colsTotal_uu_tien.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal_uu_tien.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                        _colsTotal_uu_tien.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                        _colsTotal_uu_tien.Caption = "Điểm ư tiên môn " & dvMon(mon_thi)("Ten_mon").ToString
                        _colsTotal_uu_tien.FieldName = "Mon_thi_cn_ut" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal_uu_tien.Name = "Mon_thi_cn_ut" & dvMon(mon_thi)("ID_mon").ToString
                        ' No format string is given here, unlike the n2 on the non-language mark
                        ' columns.
                        _colsTotal_uu_tien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        _colsTotal_uu_tien.OptionsColumn.AllowEdit = True
                        _colsTotal_uu_tien.Visible = True
                        _position_col = _position_col + 1
                        _colsTotal_uu_tien.VisibleIndex = _position_col
                        _colsTotal_uu_tien.Width = 120
                        _colsTotal_uu_tien.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        _colsTotal_uu_tien.SummaryItem.FieldName = "Mon_thi_cn_ut" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal_uu_tien.SummaryItem.DisplayFormat = "SUM={0:n2}"
                        grvDanhSachThiChon.Columns.Add(_colsTotal_uu_tien)
                    End If
                    If grvDanhSachThiChon.Columns("Mon_thi_cn" & dvMon(mon_thi)("ID_mon").ToString) Is Nothing Then
                        Dim _colsTotal = New GridColumn()
                        _colsTotal.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
                        _colsTotal.AppearanceCell.Options.UseBackColor = True
                        _colsTotal.AppearanceCell.Options.UseTextOptions = True
                        _colsTotal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                        _colsTotal.AppearanceHeader.Options.UseTextOptions = True
                        _colsTotal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                        _colsTotal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                        _colsTotal.Caption = "Tổng điểm môn " & dvMon(mon_thi)("Ten_mon").ToString
                        _colsTotal.FieldName = "Mon_thi_cn" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal.Name = "Mon_thi_cn" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        _colsTotal.OptionsColumn.AllowEdit = True
                        _colsTotal.Visible = True
                        _position_col = _position_col + 1
                        _colsTotal.VisibleIndex = _position_col
                        _colsTotal.Width = 120
                        _colsTotal.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        _colsTotal.SummaryItem.FieldName = "Mon_thi_cn" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal.SummaryItem.DisplayFormat = "SUM={0:n2}"
                        grvDanhSachThiChon.Columns.Add(_colsTotal)
                    End If
                End If

                ' The language subject gets its priority and total columns right after its mark
                ' column, built the same way.
                If dvMon(mon_thi)("ID_mon") = 2 Then 'NGOẠI NGỮ 
                    If grvDanhSachThiChon.Columns("Mon_thi_ta_ut" & dvMon(mon_thi)("ID_mon").ToString) Is Nothing Then
                        Dim _colsTotal_uu_tien = New GridColumn()
                        _colsTotal_uu_tien.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
                        _colsTotal_uu_tien.AppearanceCell.Options.UseBackColor = True
                        _colsTotal_uu_tien.AppearanceCell.Options.UseTextOptions = True
                        _colsTotal_uu_tien.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal_uu_tien.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                        _colsTotal_uu_tien.AppearanceHeader.Options.UseTextOptions = True
                        _colsTotal_uu_tien.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal_uu_tien.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                        _colsTotal_uu_tien.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                        _colsTotal_uu_tien.Caption = "Điểm u tiên môn " & dvMon(mon_thi)("Ten_mon").ToString
                        _colsTotal_uu_tien.FieldName = "Mon_thi_ta_ut" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal_uu_tien.Name = "Mon_thi_ta_ut" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal_uu_tien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        _colsTotal_uu_tien.OptionsColumn.AllowEdit = True
                        _colsTotal_uu_tien.Visible = True
                        _position_col = _position_col + 1
                        _colsTotal_uu_tien.VisibleIndex = _position_col
                        _colsTotal_uu_tien.Width = 120
                        _colsTotal_uu_tien.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        _colsTotal_uu_tien.SummaryItem.FieldName = "Mon_thi_ta_ut" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal_uu_tien.SummaryItem.DisplayFormat = "SUM={0:n2}"
                        grvDanhSachThiChon.Columns.Add(_colsTotal_uu_tien)
                    End If
                    If grvDanhSachThiChon.Columns("Mon_thi_TA" & dvMon(mon_thi)("ID_mon").ToString) Is Nothing Then
                        Dim _colsTotal = New GridColumn()
                        _colsTotal.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
                        _colsTotal.AppearanceCell.Options.UseBackColor = True
                        _colsTotal.AppearanceCell.Options.UseTextOptions = True
                        _colsTotal.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                        _colsTotal.AppearanceHeader.Options.UseTextOptions = True
                        _colsTotal.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        _colsTotal.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                        _colsTotal.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
                        _colsTotal.Caption = "Tổng điểm môn " & dvMon(mon_thi)("Ten_mon").ToString
                        _colsTotal.FieldName = "Mon_thi_TA" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal.Name = "Mon_thi_TA" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        _colsTotal.OptionsColumn.AllowEdit = True
                        _colsTotal.Visible = True
                        _position_col = _position_col + 1
                        _colsTotal.VisibleIndex = _position_col
                        _colsTotal.Width = 120
                        _colsTotal.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        _colsTotal.SummaryItem.FieldName = "Mon_thi_TA" & dvMon(mon_thi)("ID_mon").ToString
                        _colsTotal.SummaryItem.DisplayFormat = "SUM={0:n2}"
                        grvDanhSachThiChon.Columns.Add(_colsTotal)
                    End If
                End If

            End If

        Next

        ' Tong_diem is added after the subject loop, so it follows every subject column in dt.
        dt.Columns.Add("Tong_diem", GetType(Double))

        ' Created once. On the first click it takes the next index after the last subject column,
        ' and later clicks leave it where it is.
        If grvDanhSachThiChon.Columns("Tong_diem") Is Nothing Then
            Dim colTong_diem = New GridColumn()

            colTong_diem.AppearanceCell.Options.UseTextOptions = True
            colTong_diem.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTong_diem.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            colTong_diem.AppearanceHeader.Options.UseTextOptions = True
            colTong_diem.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            colTong_diem.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            colTong_diem.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
            colTong_diem.Caption = "Tổng điểm chung"
            colTong_diem.FieldName = "Tong_diem"
            colTong_diem.Name = "colTong_diem"
            colTong_diem.DisplayFormat.FormatString = "n2"
            colTong_diem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            colTong_diem.OptionsColumn.AllowEdit = True
            colTong_diem.OptionsColumn.ReadOnly = False
            colTong_diem.Visible = True
            _position_col = _position_col + 1
            colTong_diem.VisibleIndex = _position_col
            colTong_diem.Width = 120
            ' The footer shows the sum of Tong_diem over the rows the grid displays.
            colTong_diem.SummaryItem.DisplayFormat = "SUM={0:n2}"
            colTong_diem.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            colTong_diem.SummaryItem.FieldName = "Tong_diem"
            grvDanhSachThiChon.Columns.Add(colTong_diem)
        End If

        ' Second pass: one load per subject, merged into dt by candidate, in the same subject
        ' order as the first pass.
        For iMon As Integer = 0 To dvMon.Count - 1
            Try

                ' One query per subject, so a candidate with marks in three subjects appears in
                ' three results and is merged into one row below.
                Dim dvDanhSach As DataView = objDanhSach.TongHop_DanhSachThiSinh_DuThi_DotThi_DiemMonThiTuyenSinh(mNam_tuyen_sinh, mID_he, mDot_thi, dvMon(iMon)("ID_mon")).DefaultView
                ' Each result row is one candidate's entry for this subject. Its Diem_thi may be
                ' empty, and the branches below treat that as no mark.
                For mt As Integer = 0 To dvDanhSach.Count - 1
                    dt.DefaultView.RowFilter = "1=1"
                    ' The default view doubles as a lookup. Rows are only created when this filter
                    ' finds none, so it leaves at most one row. The filter stays on the view until
                    ' the final filter near the end replaces it.
                    dt.DefaultView.RowFilter = "ID_thi_sinh=" & dvDanhSach(mt)("ID_thi_sinh")
                    ' Rows are keyed by candidate. The first subject result that mentions a
                    ' candidate creates the row with the personal details. Every later subject
                    ' only fills its own columns in the row found through the filter above, which
                    ' is dt.DefaultView(0).
                    If dt.DefaultView.Count = 0 Then
                        ' NewRow starts every column as DBNull. The empty-text tests on Tong_diem
                        ' and on the per-subject columns rely on this.
                        Dim dr As DataRow = dt.NewRow
                        dr("ID_thi_sinh") = dvDanhSach(mt)("ID_thi_sinh")
                        ' The text fields go through ToString, so an empty source value becomes an
                        ' empty string rather than DBNull.
                        dr("Khoi_thi") = dvDanhSach(mt)("Khoi_thi").ToString
                        dr("Nhom_nganh") = dvDanhSach(mt)("Nhom_nganh").ToString
                        dr("Ma_ho_so") = dvDanhSach(mt)("Ma_ho_so").ToString
                        dr("So_bao_danh") = dvDanhSach(mt)("So_bao_danh").ToString
                        dr("Ho_dem") = dvDanhSach(mt)("Ho_dem").ToString
                        dr("Ten") = dvDanhSach(mt)("Ten").ToString
                        dr("Ho_ten") = dvDanhSach(mt)("Ho_ten").ToString
                        dr("Ngay_sinh") = dvDanhSach(mt)("Ngay_sinh")
                        ' Among the personal details, Gioi_tinh is the one text field left as
                        ' DBNull when the source value is empty.
                        If dvDanhSach(mt)("Gioi_tinh").ToString <> "" Then
                            dr("Gioi_tinh") = dvDanhSach(mt)("Gioi_tinh").ToString
                        End If
                        dr("Dia_chi_bao_tin") = dvDanhSach(mt)("Dia_chi_bao_tin").ToString
                        dr("Ngay_sinh_noi_sinh") = dvDanhSach(mt)("Ngay_sinh_noi_sinh").ToString
                        dr("Co_quan_cong_tac") = dvDanhSach(mt)("Co_quan_cong_tac").ToString
                        dr("Dia_chi_co_quan") = dvDanhSach(mt)("Dia_chi_co_quan").ToString
                        dr("Dia_chi_tt") = dvDanhSach(mt)("Dia_chi_tt").ToString
                        dr("Email") = dvDanhSach(mt)("Email").ToString
                        dr("Ten_co_so_dao_tao") = dvDanhSach(mt)("Ten_co_so_dao_tao").ToString
                        dr("Chuyen_nganh_tot_nghiep") = dvDanhSach(mt)("Chuyen_nganh_tot_nghiep").ToString
                        dr("Nam_tot_nghiep") = dvDanhSach(mt)("Nam_tot_nghiep").ToString
                        dr("Ten_trinh_do") = dvDanhSach(mt)("Ten_trinh_do").ToString
                        dr("Dan_toc") = dvDanhSach(mt)("Dan_toc").ToString
                        dr("Ho_khau") = dvDanhSach(mt)("Ho_khau").ToString
                        dr("Khu_vuc") = dvDanhSach(mt)("Khu_vuc").ToString
                        dr("CMND") = dvDanhSach(mt)("CMND").ToString
                        dr("Dien_thoai_di_dong") = dvDanhSach(mt)("Dien_thoai_di_dong").ToString
                        dr("Dia_chi_noi_sinh") = dvDanhSach(mt)("Dia_chi_noi_sinh").ToString
                        ' The training institution is the same fixed text on every row and is not
                        ' read from the result.
                        dr("Co_so_dao_tao") = "Trường Mẫu"
                        dr("ID_chuyen_nganh") = dvDanhSach(mt)("ID_chuyen_nganh")
                        dr("Chuyen_nganh") = dvDanhSach(mt)("Chuyen_nganh").ToString
                        dr("Ten_chuyen_nganh") = dvDanhSach(mt)("Ten_chuyen_nganh").ToString
                        ' The source column Sort_TT is stored under the name Sort_ChuyenNganh,
                        ' which is the name the sort strings use.
                        dr("Sort_ChuyenNganh") = dvDanhSach(mt)("Sort_TT").ToString
                        dr("Ten_tinh") = dvDanhSach(mt)("Ten_tinh").ToString
                        dr("Ten_huyen") = dvDanhSach(mt)("Ten_huyen").ToString
                        dr("Chuc_vu") = dvDanhSach(mt)("Chuc_vu").ToString
                        ' An empty group name is shown as Không, so the column is never blank.
                        If dvDanhSach(mt)("Ten_doi_tuong").ToString <> "" Then
                            dr("Ten_doi_tuong") = dvDanhSach(mt)("Ten_doi_tuong").ToString
                        Else
                            dr("Ten_doi_tuong") = "Không"
                        End If

                        ' The language group name gets the same Không default.
                        If dvDanhSach(mt)("Ten_doi_tuong_NN").ToString <> "" Then
                            dr("Ten_doi_tuong_NN") = dvDanhSach(mt)("Ten_doi_tuong_NN").ToString
                        Else
                            dr("Ten_doi_tuong_NN") = "Không"
                        End If

                        dr("Ten_dia_diem_thi") = dvDanhSach(mt)("Ten_dia_diem_thi").ToString
                        ' isDoiTuongUuTien stays empty when the source gives none, and the note Đã
                        ' cộng điểm is written only when it is true.
                        If dvDanhSach(mt)("isDoiTuongUuTien").ToString <> "" Then
                            dr("isDoiTuongUuTien") = dvDanhSach(mt)("isDoiTuongUuTien")
                            If CBool(dvDanhSach(mt)("isDoiTuongUuTien")) Then
                                dr("Ghi_chu") = "Đã cộng điểm"
                            End If
                        End If

                        ' isMienThiNN is never left empty on a new row, because the language
                        ' branches below pass the stored value to CBool.
                        If dvDanhSach(mt)("isMienThiNN").ToString <> "" Then
                            dr("isMienThiNN") = dvDanhSach(mt)("isMienThiNN")
                        Else
                            dr("isMienThiNN") = False
                        End If
                        ' Mon_thi_in starts as X, and that stays as the printed mark whenever
                        ' Diem_thi is empty.
                        dr("Mon_thi_in" & dvMon(iMon)("ID_mon").ToString) = "X"
                        dr("Mon_thi_in" & dvMon(iMon)("ID_mon").ToString) = "X"
                        dr("Mon_thi_in" & dvMon(iMon)("ID_mon").ToString) = "X"
                        ' A non-empty Diem_thi selects the marked branch. Here the language
                        ' subject is recognised by comparing ID_mon as text with 2.
                        If dvDanhSach(mt)("Diem_thi").ToString <> "" Then
                            If dvMon(iMon)("ID_mon").ToString <> "2" Then
                                If dvDanhSach(mt)("Diem_thi").ToString <> "" Then
                                    ' Marks are stored rounded to two decimals, and the rounded
                                    ' value is what goes into Tong_diem. For example, 6.456 and
                                    ' 7.123 give 6.46 + 7.12 = 13.58. Mon_thi_in is formatted from
                                    ' the unrounded mark, so 7.5 prints as 7.50.
                                    dr("Mon_thi" & dvMon(iMon)("ID_mon")) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2)
                                    ' Format also rounds for display, so 6.456 prints as 6.46. It
                                    ' adds a thousands separator for large values.
                                    dr("Mon_thi_in" & dvMon(iMon)("ID_mon")) = Format(CDbl(dvDanhSach(mt)("Diem_thi")), "##,##0.00")

                                    ' The Mon_thi_cn_ut and Mon_thi_cn columns exist only for
                                    ' subjects flagged Mon_chuyen_nganh. Every write to them
                                    ' therefore sits behind the same flag, because the column
                                    ' would be missing for any other subject.
                                    If CBool(dvMon(iMon)("Mon_chuyen_nganh")) Then
                                        ' On a new row the priority is stored and added without
                                        ' rounding, while the merge branch below rounds it to two
                                        ' decimals. An empty Diem_uu_tien makes the CDbl on the
                                        ' next line throw, and the catch then ends this subject's
                                        ' loop.
                                        dr("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString) = dvDanhSach(mt)("Diem_uu_tien")
                                        ' A specialised subject counts with its priority points,
                                        ' both in its own total and in Tong_diem. Mark 6.456 with
                                        ' priority 0.5 gives Mon_thi 6.46 and Mon_thi_cn 6.96.
                                        dr("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString) = CDbl(dvDanhSach(mt)("Diem_uu_tien")) + Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2)
                                        ' On a row created just now, Tong_diem is still DBNull, so
                                        ' the first branch is the one taken here.
                                        If dr("Tong_diem").ToString = "" Then
                                            dr("Tong_diem") = dr("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString)
                                        Else
                                            dr("Tong_diem") = dr("Tong_diem") + dr("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString)
                                        End If
                                    Else
                                        ' A non-specialised subject contributes only its rounded
                                        ' mark, for example 7.12.
                                        If dr("Tong_diem").ToString = "" Then
                                            dr("Tong_diem") = dr("Mon_thi" & dvMon(iMon)("ID_mon"))
                                        Else
                                            dr("Tong_diem") = dr("Tong_diem") + dr("Mon_thi" & dvMon(iMon)("ID_mon"))
                                        End If
                                    End If

                                End If

                            Else
                                ' An exempt candidate gets MT instead of a mark. That is why
                                ' Mon_thi2 and Mon_thi_in2 are String columns, and the language
                                ' score never enters Tong_diem.
                                If CBool(dr("isMienThiNN")) = True Then
                                    ' On this path Mon_thi_TA is left DBNull. The no-mark exempt
                                    ' path below writes MT there as well.
                                    dr("Mon_thi" & dvMon(iMon)("ID_mon")) = "MT"
                                    dr("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "MT"
                                Else
                                    ' The language mark is kept as a whole number, and Math.Round
                                    ' rounds half to even. So 57.5 becomes 58 and 56.5 becomes 56,
                                    ' while Mon_thi_in keeps two decimals of the raw mark.
                                    dr("Mon_thi" & dvMon(iMon)("ID_mon")) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 0)
                                    dr("Mon_thi_in" & dvMon(iMon)("ID_mon")) = Format(CDbl(dvDanhSach(mt)("Diem_thi")), "##,##0.00")
                                    dr("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString) = dvDanhSach(mt)("Diem_uu_tien") * 10
                                    ' Priority points count ten times on the language scale. Mark
                                    ' 57.6 with priority 0.5 gives Mon_thi_ta_ut 5 and Mon_thi_TA
                                    ' 58 + 5 = 63.
                                    dr("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 0) + dvDanhSach(mt)("Diem_uu_tien") * 10
                                End If

                            End If
                        Else
                            ' With no mark the subject adds nothing to Tong_diem. A specialised
                            ' subject still shows its priority points, so Mon_thi_cn then equals
                            ' the priority alone.
                            If dvMon(iMon)("ID_mon").ToString <> "2" Then
                                dr("Mon_thi" & dvMon(iMon)("ID_mon")) = DBNull.Value
                                dr("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "X"
                                If CBool(dvMon(iMon)("Mon_chuyen_nganh")) Then
                                    dr("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString) = dvDanhSach(mt)("Diem_uu_tien")
                                    dr("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString) = dvDanhSach(mt)("Diem_uu_tien")
                                End If
                            Else
                                ' The exemption flag is read from the stored row, which was set to
                                ' False above when the source gives none.
                                If CBool(dr("isMienThiNN")) = True Then
                                    ' An exempt candidate without a mark also shows MT in
                                    ' Mon_thi_TA.
                                    dr("Mon_thi" & dvMon(iMon)("ID_mon")) = "MT"
                                    dr("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "MT"
                                    dr("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = "MT"
                                Else
                                    ' A non-exempt candidate without a language mark still gets
                                    ' the priority times ten, so 0.5 shows as 5 in both
                                    ' Mon_thi_ta_ut and Mon_thi_TA.
                                    dr("Mon_thi" & dvMon(iMon)("ID_mon")) = DBNull.Value
                                    dr("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "X"
                                    dr("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString) = dvDanhSach(mt)("Diem_uu_tien") * 10
                                    dr("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = dvDanhSach(mt)("Diem_uu_tien") * 10
                                End If
                            End If
                        End If
                        ' The row is added only after this subject's columns are set, so the
                        ' lookup filter for a later result row finds it complete.
                        dt.Rows.Add(dr)
                        dt.AcceptChanges()
                    Else
                        ' Merge branch: the candidate already has a row, found through the lookup
                        ' filter, and only this subject's columns and Tong_diem change.
                        If dvDanhSach(mt)("Diem_thi").ToString <> "" Then
                            ' Here too the language subject is told apart by comparing ID_mon as
                            ' text.
                            If dvMon(iMon)("ID_mon").ToString <> "2" Then
                                ' Per-subject columns are only written while this subject is
                                ' processed. So they already hold a value only when the same
                                ' candidate comes back more than once for this subject. In that
                                ' case Mon_thi keeps the last mark, while the priority and total
                                ' columns add up every occurrence.
                                dt.DefaultView(0)("Mon_thi" & dvMon(iMon)("ID_mon")) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2)
                                dt.DefaultView(0)("Mon_thi_in" & dvMon(iMon)("ID_mon")) = Format(CDbl(dvDanhSach(mt)("Diem_thi")), "##,##0.00")

                                If dvDanhSach(mt)("Diem_thi").ToString <> "" Then
                                    If CBool(dvMon(iMon)("Mon_chuyen_nganh")) Then
                                        ' On this path the priority is rounded to two decimals
                                        ' before it is stored or added.
                                        If dt.DefaultView(0)("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString).ToString <> "" Then
                                            dt.DefaultView(0)("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString) = dt.DefaultView(0)("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString) + Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                        Else
                                            dt.DefaultView(0)("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                        End If

                                        ' When the column is still empty, as for a row created by
                                        ' an earlier subject, Mon_thi_cn is the rounded mark plus
                                        ' the rounded priority: 7.25 + 0.5 = 7.75.
                                        If dt.DefaultView(0)("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString).ToString <> "" Then
                                            dt.DefaultView(0)("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString) = dt.DefaultView(0)("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString) + Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2) + Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                        Else
                                            dt.DefaultView(0)("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2) + Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                        End If

                                        ' Tong_diem is the running sum over the non-language
                                        ' subjects already merged for this candidate. A
                                        ' specialised subject adds mark plus priority: 13.58 so
                                        ' far, plus 7.25 and 0.5, gives 21.33.
                                        If dt.DefaultView(0)("Tong_diem").ToString <> "" Then
                                            dt.DefaultView(0)("Tong_diem") = dt.DefaultView(0)("Tong_diem") + Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2) + Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                        Else
                                            ' Tong_diem is empty here when no earlier non-language
                                            ' subject gave this candidate a mark, so this subject
                                            ' starts the sum.
                                            dt.DefaultView(0)("Tong_diem") = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2) + Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                        End If
                                    Else
                                        ' A non-specialised subject adds only its rounded mark:
                                        ' 13.58 + 7.12 = 20.70.
                                        If dt.DefaultView(0)("Tong_diem").ToString <> "" Then
                                            dt.DefaultView(0)("Tong_diem") = dt.DefaultView(0)("Tong_diem") + Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2)
                                        Else
                                            dt.DefaultView(0)("Tong_diem") = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 2)
                                        End If
                                    End If

                                End If
                            Else
                                ' In this branch the exemption flag is taken from the current
                                ' subject result, not from the stored row. Empty counts as False.
                                If dvDanhSach(mt)("isMienThiNN").ToString <> "" AndAlso CBool(dvDanhSach(mt)("isMienThiNN")) = True Then
                                    dt.DefaultView(0)("Mon_thi" & dvMon(iMon)("ID_mon")) = "MT"
                                    dt.DefaultView(0)("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "MT"
                                    dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = "MT"
                                Else
                                    ' Rounded to a whole number as on a new row, so 57.6 is stored
                                    ' as 58.
                                    dt.DefaultView(0)("Mon_thi" & dvMon(iMon)("ID_mon")) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 0)
                                    dt.DefaultView(0)("Mon_thi_in" & dvMon(iMon)("ID_mon")) = Format(CDbl(dvDanhSach(mt)("Diem_thi")), "##,##0.00")
                                    If dt.DefaultView(0)("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString).ToString <> "" Then
                                        ' The priority counts ten times, as on a new row, so
                                        ' 0.5 gives 5.
                                        dt.DefaultView(0)("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString) = dt.DefaultView(0)("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString) + (Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2) * 10)
                                    Else
                                        dt.DefaultView(0)("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString) = (Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2) * 10)
                                    End If
                                    ' Mon_thi_TA is a String column. An earlier numeric text is
                                    ' converted back by late-bound addition, and the new sum is
                                    ' stored as text again. A stored MT cannot be converted, and
                                    ' the exception ends this subject's loop through the catch
                                    ' below.
                                    If dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString).ToString <> "" Then
                                        dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) + Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 0) + (Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2) * 10)
                                    Else
                                        ' First value for this subject: 58 plus 0.5 × 10 gives 63,
                                        ' stored as the text 63.
                                        dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_thi")), 0) + (Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2) * 10)
                                    End If
                                End If

                            End If
                        Else
                            If dvMon(iMon)("ID_mon").ToString <> "2" Then
                                dt.DefaultView(0)("Mon_thi" & dvMon(iMon)("ID_mon")) = DBNull.Value
                                dt.DefaultView(0)("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "X"
                                If CBool(dvMon(iMon)("Mon_chuyen_nganh")) Then
                                    ' Without a mark the priority is stored rounded to two
                                    ' decimals, and it replaces any earlier value instead of adding
                                    ' to it.
                                    dt.DefaultView(0)("Mon_thi_cn_ut" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                    dt.DefaultView(0)("Mon_thi_cn" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2)
                                End If
                            Else
                                ' Exemption is again read from the result row. An exempt candidate
                                ' shows MT in the mark, printed and total columns.
                                If dvDanhSach(mt)("isMienThiNN").ToString <> "" AndAlso CBool(dvDanhSach(mt)("isMienThiNN")) = True Then
                                    dt.DefaultView(0)("Mon_thi" & dvMon(iMon)("ID_mon")) = "MT"
                                    dt.DefaultView(0)("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "MT"
                                    dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = "MT"
                                Else
                                    ' Without a mark and without exemption, the language columns
                                    ' show only the priority, rounded to two decimals and then
                                    ' multiplied by ten, so 0.5 gives 5.
                                    dt.DefaultView(0)("Mon_thi" & dvMon(iMon)("ID_mon")) = DBNull.Value
                                    dt.DefaultView(0)("Mon_thi_in" & dvMon(iMon)("ID_mon")) = "X"
                                    dt.DefaultView(0)("Mon_thi_ta_ut" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2) * 10
                                    dt.DefaultView(0)("Mon_thi_TA" & dvMon(iMon)("ID_mon").ToString) = Math.Round(CDbl(dvDanhSach(mt)("Diem_uu_tien")), 2) * 10
                                End If

                            End If
                        End If

                    End If
                Next
            Catch ex As Exception
                iMon = iMon
                ' A failure while loading or merging one subject is shown, and the loop moves on
                ' to the next subject. Rows and marks merged before the failure stay in the grid.
                Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        Next
        ' Commits the edits made in place through DefaultView(0) during the merge, before the
        ' final filter and sort are applied.
        dt.AcceptChanges()

        ' These detail columns come after the score columns, continuing the same index counter.
        ' They are added on the first click only; later clicks keep them where they are.
        If grvDanhSachThiChon.Columns("Co_quan_cong_tac") Is Nothing Then
        ' Text columns are left-aligned, unlike the centred score columns, and have no summary
        ' item.
        Dim colCo_quan_cong_tac As New GridColumn()
        colCo_quan_cong_tac.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        colCo_quan_cong_tac.AppearanceCell.Options.UseBackColor = True
        colCo_quan_cong_tac.AppearanceCell.Options.UseTextOptions = True
        colCo_quan_cong_tac.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        colCo_quan_cong_tac.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        colCo_quan_cong_tac.AppearanceHeader.Options.UseTextOptions = True
        colCo_quan_cong_tac.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colCo_quan_cong_tac.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        colCo_quan_cong_tac.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        colCo_quan_cong_tac.Caption = "Cơ quan công tác"
        colCo_quan_cong_tac.FieldName = "Co_quan_cong_tac"
        colCo_quan_cong_tac.Name = "Co_quan_cong_tac"
        colCo_quan_cong_tac.Visible = True
        ' On the first click this index continues after Tong_diem, so the detail columns follow
        ' the score columns.
        _position_col = _position_col + 1
        colCo_quan_cong_tac.VisibleIndex = _position_col
        colCo_quan_cong_tac.Width = 120
        grvDanhSachThiChon.Columns.Add(colCo_quan_cong_tac)
        Dim colDia_chi_co_quan As New GridColumn()
        colDia_chi_co_quan.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        colDia_chi_co_quan.AppearanceCell.Options.UseBackColor = True
        colDia_chi_co_quan.AppearanceCell.Options.UseTextOptions = True
        colDia_chi_co_quan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        colDia_chi_co_quan.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        colDia_chi_co_quan.AppearanceHeader.Options.UseTextOptions = True
        colDia_chi_co_quan.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colDia_chi_co_quan.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        colDia_chi_co_quan.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        colDia_chi_co_quan.Caption = "Địa chỉ CQ"
        colDia_chi_co_quan.FieldName = "Dia_chi_co_quan"
        colDia_chi_co_quan.Name = "Dia_chi_co_quan"
        colDia_chi_co_quan.Visible = True
        _position_col = _position_col + 1
        colDia_chi_co_quan.VisibleIndex = _position_col
        colDia_chi_co_quan.Width = 120
        grvDanhSachThiChon.Columns.Add(colDia_chi_co_quan)

        ' CMND and the next column, Trình độ, are narrower than the others: 80 instead of 120.
        Dim colCmnd As New GridColumn()
        colCmnd.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        colCmnd.AppearanceCell.Options.UseBackColor = True
        colCmnd.AppearanceCell.Options.UseTextOptions = True
        colCmnd.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        colCmnd.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        colCmnd.AppearanceHeader.Options.UseTextOptions = True
        colCmnd.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colCmnd.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        colCmnd.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        colCmnd.Caption = "CMND"
        colCmnd.FieldName = "CMND"
        colCmnd.Name = "CMND"
        colCmnd.Visible = True
        _position_col = _position_col + 1
        colCmnd.VisibleIndex = _position_col
        colCmnd.Width = 80
        grvDanhSachThiChon.Columns.Add(colCmnd)
        Dim colTrinh_do As New GridColumn()
        colTrinh_do.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        colTrinh_do.AppearanceCell.Options.UseBackColor = True
        colTrinh_do.AppearanceCell.Options.UseTextOptions = True
        colTrinh_do.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        colTrinh_do.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        colTrinh_do.AppearanceHeader.Options.UseTextOptions = True
        colTrinh_do.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colTrinh_do.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        colTrinh_do.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        colTrinh_do.Caption = "Trình độ"
        colTrinh_do.FieldName = "Ten_trinh_do"
        colTrinh_do.Name = "Ten_trinh_do"
        colTrinh_do.Visible = True
        _position_col = _position_col + 1
        colTrinh_do.VisibleIndex = _position_col
        colTrinh_do.Width = 80
        grvDanhSachThiChon.Columns.Add(colTrinh_do)
        Dim colDien_thoai As New GridColumn()
        colDien_thoai.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        colDien_thoai.AppearanceCell.Options.UseBackColor = True
        colDien_thoai.AppearanceCell.Options.UseTextOptions = True
        colDien_thoai.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        colDien_thoai.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        colDien_thoai.AppearanceHeader.Options.UseTextOptions = True
        colDien_thoai.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colDien_thoai.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        colDien_thoai.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        colDien_thoai.Caption = "Điện thoại"
        colDien_thoai.FieldName = "Dien_thoai_di_dong"
        colDien_thoai.Name = "Dien_thoai_di_dong"
        colDien_thoai.Visible = True
        _position_col = _position_col + 1
        colDien_thoai.VisibleIndex = _position_col
        colDien_thoai.Width = 120
        grvDanhSachThiChon.Columns.Add(colDien_thoai)

        Dim coChuc_vu As New GridColumn()
        coChuc_vu.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coChuc_vu.AppearanceCell.Options.UseBackColor = True
        coChuc_vu.AppearanceCell.Options.UseTextOptions = True
        coChuc_vu.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coChuc_vu.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coChuc_vu.AppearanceHeader.Options.UseTextOptions = True
        coChuc_vu.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coChuc_vu.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coChuc_vu.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coChuc_vu.Caption = "Chức vụ"
        coChuc_vu.FieldName = "Chuc_vu"
        coChuc_vu.Name = "Chuc_vu"
        coChuc_vu.Visible = True
        _position_col = _position_col + 1
        coChuc_vu.VisibleIndex = _position_col
        coChuc_vu.Width = 120
        grvDanhSachThiChon.Columns.Add(coChuc_vu)

        Dim coDia_chi_tt As New GridColumn()
        coDia_chi_tt.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coDia_chi_tt.AppearanceCell.Options.UseBackColor = True
        coDia_chi_tt.AppearanceCell.Options.UseTextOptions = True
        coDia_chi_tt.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coDia_chi_tt.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coDia_chi_tt.AppearanceHeader.Options.UseTextOptions = True
        coDia_chi_tt.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coDia_chi_tt.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coDia_chi_tt.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coDia_chi_tt.Caption = "Địa chỉ LL"
        coDia_chi_tt.FieldName = "Dia_chi_tt"
        coDia_chi_tt.Name = "Dia_chi_tt"
        coDia_chi_tt.Visible = True
        _position_col = _position_col + 1
        coDia_chi_tt.VisibleIndex = _position_col
        coDia_chi_tt.Width = 120
        grvDanhSachThiChon.Columns.Add(coDia_chi_tt)

        Dim coDv_cu_tru As New GridColumn()
        coDv_cu_tru.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coDv_cu_tru.AppearanceCell.Options.UseBackColor = True
        coDv_cu_tru.AppearanceCell.Options.UseTextOptions = True
        coDv_cu_tru.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coDv_cu_tru.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coDv_cu_tru.AppearanceHeader.Options.UseTextOptions = True
        coDv_cu_tru.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coDv_cu_tru.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coDv_cu_tru.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        ' The caption Nơi sinh is shown over the Ten_tinh field, not over Dia_chi_noi_sinh.
        coDv_cu_tru.Caption = "Nơi sinh"
        coDv_cu_tru.FieldName = "Ten_tinh"
        coDv_cu_tru.Name = "Ten_tinh"
        coDv_cu_tru.Visible = True
        _position_col = _position_col + 1
        coDv_cu_tru.VisibleIndex = _position_col
        coDv_cu_tru.Width = 120
        grvDanhSachThiChon.Columns.Add(coDv_cu_tru)
        Dim coDia_chi_bao_tin As New GridColumn()
        coDia_chi_bao_tin.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coDia_chi_bao_tin.AppearanceCell.Options.UseBackColor = True
        coDia_chi_bao_tin.AppearanceCell.Options.UseTextOptions = True
        coDia_chi_bao_tin.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coDia_chi_bao_tin.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coDia_chi_bao_tin.AppearanceHeader.Options.UseTextOptions = True
        coDia_chi_bao_tin.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coDia_chi_bao_tin.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coDia_chi_bao_tin.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coDia_chi_bao_tin.Caption = "Địa chỉ báo tin"
        coDia_chi_bao_tin.FieldName = "Dia_chi_bao_tin"
        coDia_chi_bao_tin.Name = "Dia_chi_bao_tin"
        coDia_chi_bao_tin.Visible = True
        _position_col = _position_col + 1
        coDia_chi_bao_tin.VisibleIndex = _position_col
        coDia_chi_bao_tin.Width = 120
        grvDanhSachThiChon.Columns.Add(coDia_chi_bao_tin)

        Dim coEmail As New GridColumn()
        coEmail.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coEmail.AppearanceCell.Options.UseBackColor = True
        coEmail.AppearanceCell.Options.UseTextOptions = True
        coEmail.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coEmail.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coEmail.AppearanceHeader.Options.UseTextOptions = True
        coEmail.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coEmail.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coEmail.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coEmail.Caption = "Email"
        coEmail.FieldName = "Email"
        coEmail.Name = "Email"
        coEmail.Visible = True
        _position_col = _position_col + 1
        coEmail.VisibleIndex = _position_col
        coEmail.Width = 120
        grvDanhSachThiChon.Columns.Add(coEmail)

        Dim coTen_co_so_dao_tao As New GridColumn()
        coTen_co_so_dao_tao.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coTen_co_so_dao_tao.AppearanceCell.Options.UseBackColor = True
        coTen_co_so_dao_tao.AppearanceCell.Options.UseTextOptions = True
        coTen_co_so_dao_tao.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coTen_co_so_dao_tao.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coTen_co_so_dao_tao.AppearanceHeader.Options.UseTextOptions = True
        coTen_co_so_dao_tao.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coTen_co_so_dao_tao.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coTen_co_so_dao_tao.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coTen_co_so_dao_tao.Caption = "Trường ĐH"
        coTen_co_so_dao_tao.FieldName = "Ten_co_so_dao_tao"
        coTen_co_so_dao_tao.Name = "Ten_co_so_dao_tao"
        coTen_co_so_dao_tao.Visible = True
        _position_col = _position_col + 1
        coTen_co_so_dao_tao.VisibleIndex = _position_col
        coTen_co_so_dao_tao.Width = 120
        grvDanhSachThiChon.Columns.Add(coTen_co_so_dao_tao)

        Dim coChuyen_nganh_tot_nghiep As New GridColumn()
        coChuyen_nganh_tot_nghiep.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coChuyen_nganh_tot_nghiep.AppearanceCell.Options.UseBackColor = True
        coChuyen_nganh_tot_nghiep.AppearanceCell.Options.UseTextOptions = True
        coChuyen_nganh_tot_nghiep.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coChuyen_nganh_tot_nghiep.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coChuyen_nganh_tot_nghiep.AppearanceHeader.Options.UseTextOptions = True
        coChuyen_nganh_tot_nghiep.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coChuyen_nganh_tot_nghiep.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coChuyen_nganh_tot_nghiep.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coChuyen_nganh_tot_nghiep.Caption = "Ngành ĐH"
        coChuyen_nganh_tot_nghiep.FieldName = "Chuyen_nganh_tot_nghiep"
        coChuyen_nganh_tot_nghiep.Name = "Chuyen_nganh_tot_nghiep"
        coChuyen_nganh_tot_nghiep.Visible = True
        _position_col = _position_col + 1
        coChuyen_nganh_tot_nghiep.VisibleIndex = _position_col
        coChuyen_nganh_tot_nghiep.Width = 120
        grvDanhSachThiChon.Columns.Add(coChuyen_nganh_tot_nghiep)

        Dim coNam_tot_nghiep As New GridColumn()
        coNam_tot_nghiep.AppearanceCell.BackColor = Color.FromArgb(225, 225, 255)
        coNam_tot_nghiep.AppearanceCell.Options.UseBackColor = True
        coNam_tot_nghiep.AppearanceCell.Options.UseTextOptions = True
        coNam_tot_nghiep.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        coNam_tot_nghiep.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

        coNam_tot_nghiep.AppearanceHeader.Options.UseTextOptions = True
        coNam_tot_nghiep.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        coNam_tot_nghiep.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        coNam_tot_nghiep.AppearanceHeader.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        coNam_tot_nghiep.Caption = "Năm tốt nghiệp"
        coNam_tot_nghiep.FieldName = "Nam_tot_nghiep"
        coNam_tot_nghiep.Name = "Nam_tot_nghiep"
        coNam_tot_nghiep.Visible = True
        _position_col = _position_col + 1
        coNam_tot_nghiep.VisibleIndex = _position_col
        coNam_tot_nghiep.Width = 120
        grvDanhSachThiChon.Columns.Add(coNam_tot_nghiep)
        End If

        ' Tong_diem holds only non-language subjects, so the minimum total ignores the language
        ' score. Once this is set, candidates with no Tong_diem are filtered out.
        If txtTong_diem_2Mon.Text.Trim <> "" And IsNumeric(txtTong_diem_2Mon.Text.Trim) Then
            ' With 15 entered, this appends AND Tong_diem>=15. The condition is applied after
            ' every subject is merged, because only then is Tong_diem complete.
            str = str & " AND Tong_diem>=" & CDbl(txtTong_diem_2Mon.Text.Trim)
        End If

        ' With subjects 1 and 3, a pass mark of 5 and a fail mark of 4, the filter becomes 1=1 AND
        ' Mon_thi1 >=5 AND Mon_thi3 >=5 AND (Mon_thi1 <4 OR Mon_thi3 <4). Both thresholds together
        ' therefore keep rows only when the fail mark is above the pass mark.
        If str_khongdat <> "" Then
            ' The brackets keep the OR group from binding with the AND conditions before it.
            ' Without them, a single low subject would bypass every pass condition.
            str = str & " AND (" & str_khongdat & ")"
        End If
        ' This replaces the per-candidate lookup filter left on the view by the merge loop.
        dt.DefaultView.RowFilter = str

        ' When unchecked, no sort is set and rows stay in creation order: candidates from the
        ' first subject's result first, then new ones from each later subject.
        If chkSort_Tong_diem.Checked Then
            ' Equal totals are ordered by priority group first, then exemption, then programme
            ' order and name, with the given name before Ho_dem.
            dt.DefaultView.Sort = "Tong_diem DESC,isDoiTuongUuTien DESC,isMienThiNN DESC,Sort_ChuyenNganh,Chuyen_nganh,Ten,Ho_dem"
        End If

        If dt.Rows.Count > 0 Then
            ' ToTable copies the filtered, sorted rows into a new table, so the grid shows a
            ' snapshot and edits made in it do not reach dt. When the filters exclude every row,
            ' the grid still gets the empty copy with its columns; only an empty dt unbinds it.
            grcDanhSachThiChon.DataSource = dt.DefaultView.ToTable.DefaultView
        Else
            grcDanhSachThiChon.DataSource = Nothing
        End If

    End Sub


End Class
