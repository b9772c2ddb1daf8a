''' <summary>
''' A report that fills its subreport with a table of string rows built from the supplied DataView
''' just before that subreport prints, then passes it the three stored titles. The constructor must
''' set the view and titles before printing, because BeforePrint reads them. Each source row becomes
''' one output row whose fields are prefixed with labels or replaced by placeholders.
''' </summary>
Public Class rptGiayBaoDuThi_PRITERA_DH_M

    ''' <summary>
    ''' Source rows for the subreport. Each row must have every column read in BeforePrint,
    ''' including Chuyen_nganh, Ma_kv, Ten_co_so_dao_tao, Chuyen_nganh_tot_nghiep and isMienThiNN.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' The three titles are passed to the subreport's Binding unchanged, and each is empty when not
    ''' supplied.
    ''' </summary>
    Dim mTieu_de1 As String = ""
    Dim mTieu_de2 As String = ""
    Dim mTieu_de3 As String = ""

    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dvSub = dv
        mTieu_de1 = Tieu_de1
        mTieu_de2 = Tieu_de2
        mTieu_de3 = Tieu_de3
    End Sub

    ''' <summary>
    ''' A fresh table is built on each print, so repeated previews never add rows twice.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The cast throws if the subreport's ReportSource is any other report type.
        Dim rpt As rptGiayBaoDuThi_PRITERA_DH_M_Sub_Left = CType(XrSubreport1.ReportSource, rptGiayBaoDuThi_PRITERA_DH_M_Sub_Left)
        Dim dtsub As New DataTable
        ' Every column is String because the values are formatted display text rather than raw
        ' data.
        dtsub.Columns.Add("Ma_ho_so", GetType(String))
        dtsub.Columns.Add("Ho_ten", GetType(String))
        dtsub.Columns.Add("Ngay_sinh", GetType(String))
        dtsub.Columns.Add("Gioi_tinh", GetType(String))
        dtsub.Columns.Add("Uu_tien", GetType(String))
        dtsub.Columns.Add("Khu_vuc", GetType(String))
        dtsub.Columns.Add("Ho_khau", GetType(String))
        dtsub.Columns.Add("Du_thi_nganh", GetType(String))
        dtsub.Columns.Add("So_bao_danh", GetType(String))
        dtsub.Columns.Add("Ten_phong_thi", GetType(String))
        dtsub.Columns.Add("Ghi_chu", GetType(String))
        dtsub.Columns.Add("Truong_dh_tn", GetType(String))
        dtsub.Columns.Add("Dia_diem_thi", GetType(String))
        dtsub.Columns.Add("Ngoai_ngu", GetType(String))
        dtsub.Columns.Add("Url", GetType(String))

        ' With no rows, the subreport still receives an empty table that has the full schema.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To dvSub.Count - 1
                Dim rowSub As DataRow = dtsub.NewRow
                rowSub("Ma_ho_so") = dvSub(i).Item("Ma_ho_so").ToString
                rowSub("Ho_ten") = dvSub(i).Item("Ho_ten").ToString
                ' A stored date of 5 March 2001 gives "Ngày sinh: 05/03/2001". When the value is
                ' empty, only the label is kept.
                If dvSub(i).Item("Ngay_sinh").ToString <> "" Then
                    rowSub("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(i).Item("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    rowSub("Ngay_sinh") = "Ngày sinh: "
                End If

                If dvSub(i).Item("Ho_khau").ToString <> "" Then
                    ' The whole text is uppercased before it is passed to ConvertToUper_Firt.
                    rowSub("Ho_khau") = "Hộ khẩu: " & ConvertToUper_Firt(dvSub(i).Item("Ho_khau").ToString.ToUpper)
                Else
                    rowSub("Ho_khau") = "Hộ khẩu: "
                End If

                If dvSub(i).Item("Gioi_tinh").ToString <> "" Then
                    rowSub("Gioi_tinh") = "Giới tính: " & dvSub(i).Item("Gioi_tinh").ToString
                Else
                    rowSub("Gioi_tinh") = "Giới tính: "
                End If

                If dvSub(i).Item("Chuyen_nganh").ToString <> "" Then
                    rowSub("Du_thi_nganh") = dvSub(i).Item("Chuyen_nganh").ToString.ToUpper
                Else
                    ' Blank values become a single space instead of an empty string.
                    rowSub("Du_thi_nganh") = " "
                End If

                If dvSub(i).Item("Ma_kv").ToString <> "" Then
                    rowSub("Khu_vuc") = "Khu vực: " & dvSub(i).Item("Ma_kv").ToString
                Else
                    rowSub("Khu_vuc") = "Khu vực: "
                End If

                If dvSub(i).Item("So_bao_danh").ToString <> "" Then
                    rowSub("So_bao_danh") = dvSub(i).Item("So_bao_danh").ToString
                Else
                    rowSub("So_bao_danh") = " "
                End If

                If dvSub(i).Item("Ten_phong_thi").ToString <> "" Then
                    rowSub("Ten_phong_thi") = dvSub(i).Item("Ten_phong_thi").ToString
                Else
                    rowSub("Ten_phong_thi") = " "
                End If
                rowSub("Ghi_chu") = ""
                rowSub("Dia_diem_thi") = ""
                ' The two values are always joined, so when both are empty the result is "/ Ngành
                ' ".
                rowSub("Truong_dh_tn") = dvSub(i).Item("Ten_co_so_dao_tao").ToString & "/ Ngành " & dvSub(i).Item("Chuyen_nganh_tot_nghiep").ToString
                ' AndAlso skips CBool on an empty value, so an empty or DBNull value gives "Tiếng
                ' Anh". A non-boolean string would make CBool throw.
                If dvSub(i).Item("isMienThiNN").ToString <> "" AndAlso CBool(dvSub(i).Item("isMienThiNN")) Then
                    rowSub("Ngoai_ngu") = "Miễn thi"
                Else
                    rowSub("Ngoai_ngu") = "Tiếng Anh"
                End If
                rowSub("Url") = dvSub(i).Item("Url").ToString

                dtsub.Rows.Add(rowSub)

            Next
        End If
        ' The data source is set before Binding so that the titles are applied to a report that
        ' already has its rows.
        rpt.DataSource = dtsub.DefaultView
        rpt.Binding(mTieu_de1, mTieu_de2, mTieu_de3)
    End Sub
End Class
