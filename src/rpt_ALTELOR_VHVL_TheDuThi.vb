' Builds a per-candidate card report from a DataView and three title strings supplied to the
' constructor. The constructor only stores these, and all the work happens when the embedded
' subreport is about to print. At that point each row of the stored view is copied into a new
' all-string DataTable with labelled, formatted fields, and that table's view is bound to the
' subreport. The constructor must therefore run before printing, because BeforePrint reads the
' stored view.
Imports DevExpress.XtraReports.UI
Imports ESS.Bussines
Imports ESS.DataAccess

Public Class rpt_ALTELOR_VHVL_TheDuThi

    ''' <summary>
    ''' Holds the caller's view by reference and reads it only at print time, so rows changed in
    ''' between appear on the cards.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' The three titles default to empty and are copied unchanged into every output row.
    ''' </summary>
    Dim mTieu_de1 As String = ""
    Dim mTieu_de2 As String = ""
    Dim mTieu_de3 As String = ""

    Public Sub New(dv As DataView, Optional Tieu_de1 As String = "", Optional Tieu_de2 As String = "", Optional Tieu_de3 As String = "")
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTieu_de1 = Tieu_de1
        mTieu_de2 = Tieu_de2
        mTieu_de3 = Tieu_de3
        dvSub = dv
    End Sub

    ''' <summary>
    ''' Runs on each print of the subreport and rebuilds the table from scratch, so repeated
    ''' printing never accumulates rows.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The cast depends on the designer setting ReportSource to
        ' rpt_ALTELOR_VHVL_TheDuThi_Sub_Left. Any other subreport type throws
        ' InvalidCastException here.
        Dim r = DirectCast(XrSubreport1.ReportSource, rpt_ALTELOR_VHVL_TheDuThi_Sub_Left)

        ' Every column is String so that prefixed labels and formatted dates can be stored in the
        ' same table.
        Dim dt = New DataTable()
        dt.Columns.Add("Ma_ho_so", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))
        dt.Columns.Add("Ngay_sinh", GetType(String))
        dt.Columns.Add("Gioi_tinh", GetType(String))
        dt.Columns.Add("Uu_tien", GetType(String))
        dt.Columns.Add("Khu_vuc", GetType(String))
        dt.Columns.Add("Ho_khau", GetType(String))
        dt.Columns.Add("Du_thi_nganh", GetType(String))
        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ten_phong_thi", GetType(String))
        dt.Columns.Add("Truong_dh_tn", GetType(String))
        dt.Columns.Add("Dia_diem_thi", GetType(String))
        dt.Columns.Add("Ghi_chu_ngay_thi", GetType(String))
        dt.Columns.Add("Ngoai_ngu", GetType(String))
        dt.Columns.Add("Url", GetType(String))
        dt.Columns.Add("filePath_ChuKySo", GetType(String))
        dt.Columns.Add("Tieu_de1", GetType(String))
        dt.Columns.Add("Tieu_de2", GetType(String))
        dt.Columns.Add("Tieu_de3", GetType(String))

        ' An empty view skips the loop, and the subreport is still bound to a table with columns
        ' but no rows.
        If dvSub.Count > 0 Then

            For i As Integer = 0 To dvSub.Count - 1
                Dim _row As DataRow = dt.NewRow()
                _row("Ma_ho_so") = dvSub(i)("Ma_ho_so").ToString()
                _row("Ho_ten") = dvSub(i)("Ho_ten").ToString()

                ' An empty value keeps only the label. When the column holds a date, for example
                ' the fifth of March 2000, Format yields "05/03/2000".
                If dvSub(i)("Ngay_sinh").ToString() <> "" Then
                    _row("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(i)("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    _row("Ngay_sinh") = "Ngày sinh: "
                End If

                If dvSub(i)("Ten_tinh").ToString() <> "" Then
                    _row("Ho_khau") = dvSub(i)("Ten_tinh").ToString()
                Else
                    _row("Ho_khau") = ""
                End If


                If dvSub(i)("Gioi_tinh").ToString() <> "" Then
                    _row("Gioi_tinh") = "Giới tính: " & dvSub(i)("Gioi_tinh").ToString()
                Else
                    _row("Gioi_tinh") = "Giới tính: "
                End If

                If dvSub(i)("Uu_tien").ToString() <> "" Then
                    _row("Uu_tien") = "Đối tượng: " & dvSub(i)("Uu_tien").ToString()
                Else
                    _row("Uu_tien") = "Đối tượng: "
                End If

                ' The major is upper-cased, and a missing value becomes a single space rather than
                ' an empty string.
                If dvSub(i)("Chuyen_nganh").ToString() <> "" Then
                    _row("Du_thi_nganh") = dvSub(i)("Chuyen_nganh").ToString().ToUpper()
                Else
                    _row("Du_thi_nganh") = " "
                End If

                If dvSub(i)("Ma_kv").ToString() <> "" Then
                    _row("Khu_vuc") = "Khu vực: " & dvSub(i)("Ma_kv").ToString()
                Else
                    _row("Khu_vuc") = "Khu vực: "
                End If

                If dvSub(i)("So_bao_danh").ToString() <> "" Then
                    _row("So_bao_danh") = dvSub(i)("So_bao_danh").ToString()
                Else
                    _row("So_bao_danh") = " "
                End If

                If dvSub(i)("Ten_phong_thi").ToString() <> "" Then
                    _row("Ten_phong_thi") = dvSub(i)("Ten_phong_thi").ToString()
                Else
                    _row("Ten_phong_thi") = " "
                End If

                _row("Dia_diem_thi") = ""
                ' The separator is always written, so two empty source columns still give "/ Ngành
                ' ".
                _row("Truong_dh_tn") = dvSub(i)("Ten_co_so_dao_tao").ToString() & "/ Ngành " & dvSub(i)("Chuyen_nganh_tot_nghiep").ToString()
                _row("Ghi_chu_ngay_thi") = ""

                ' AndAlso checks for an empty value first, so a null never reaches the Boolean
                ' conversion. An empty or false value falls to "Tiếng Anh".
                If dvSub(i)("isMienThiNN").ToString() <> "" AndAlso dvSub(i)("isMienThiNN") Then
                    _row("Ngoai_ngu") = "Miễn thi"
                Else
                    _row("Ngoai_ngu") = "Tiếng Anh"
                End If

                _row("Url") = dvSub(i)("Url").ToString()

                ' The same path is written into every row, whatever the candidate.
                If filePath_Img_ChuKySo <> "" Then
                    _row("filePath_ChuKySo") = filePath_Img_ChuKySo
                Else
                    _row("filePath_ChuKySo") = ""

                End If

                _row("Tieu_de1") = mTieu_de1
                _row("Tieu_de2") = mTieu_de2
                _row("Tieu_de3") = mTieu_de3

                dt.Rows.Add(_row)

            Next
        End If


        ' The subreport receives the table's default view, so it is unsorted and in the source
        ' view's order.
        r.DataSource = dt.DefaultView
        r.Binding()
    End Sub
End Class
