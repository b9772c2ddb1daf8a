''' <summary>
''' Prints admission notices by feeding a subreport built from a caller-supplied DataView. The
''' constructor stores the view and three title strings, and nothing is read from them until
''' printing. When XrSubreport1 is about to print, its handler copies each view row into a new
''' all-string table, adding labels and formatting as it goes. It then binds that table to the
''' subreport and passes the titles on through Binding. The constructor must therefore run first,
''' and the view is read at print time, so later changes to it show up in the output.
''' </summary>
Public Class rptGiayBaoDuThi_PRITERA_DH_N

#Region " Khai bao bien "
    'Khai bao DataView.
    Private dvSub As DataView
#End Region

#Region " Khai bao cac bien mo ta bao cao "
    'Khai bao cac bien mo ta bao cao.
    Private mTieu_de1 As String = ""
    Private mTieu_de2 As String = ""
    Private mTieu_de3 As String = ""
#End Region

    ''' <summary>
    ''' The three titles default to empty strings and are handed unchanged to the subreport's
    ''' Binding call.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "")
        InitializeComponent()

        dvSub = dv
        mTieu_de1 = Tieu_de1
        mTieu_de2 = Tieu_de2
        mTieu_de3 = Tieu_de3

    End Sub

    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' Assumes the subreport's ReportSource is a rptGiayBaoDuThi_PRITERA_DH_N_Sub_Left; the
        ' cast fails for any other type.
        Dim subReport As rptGiayBaoDuThi_PRITERA_DH_N_Sub_Left = CType(XrSubreport1.ReportSource, rptGiayBaoDuThi_PRITERA_DH_N_Sub_Left)
        Dim dtSub As New DataTable
        dtSub.Columns.Add("Ma_ho_so", GetType(String))
        dtSub.Columns.Add("Ho_ten", GetType(String))
        dtSub.Columns.Add("Ngay_sinh", GetType(String))
        dtSub.Columns.Add("Gioi_tinh", GetType(String))
        dtSub.Columns.Add("Uu_tien", GetType(String))
        dtSub.Columns.Add("Khu_vuc", GetType(String))
        dtSub.Columns.Add("Ho_khau", GetType(String))
        dtSub.Columns.Add("Du_thi_nganh", GetType(String))
        dtSub.Columns.Add("So_bao_danh", GetType(String))
        dtSub.Columns.Add("Ten_phong_thi", GetType(String))
        dtSub.Columns.Add("Ghi_chu", GetType(String))
        dtSub.Columns.Add("Truong_dh_tn", GetType(String))
        dtSub.Columns.Add("Dia_diem_thi", GetType(String))
        dtSub.Columns.Add("Ngoai_ngu", GetType(String))
        dtSub.Columns.Add("Url", GetType(String))

        ' With an empty view, the subreport still gets a table that has every column and no rows.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To dvSub.Count - 1
                Dim r As DataRow = dtSub.NewRow
                r("Ma_ho_so") = dvSub(i)("Ma_ho_so").ToString
                r("Ho_ten") = dvSub(i)("Ho_ten").ToString
                ' An empty or DBNull value still prints the bare label; a date of 5 March 2000
                ' becomes "Ngày sinh: 05/03/2000".
                If dvSub(i)("Ngay_sinh").ToString <> "" Then
                    r("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(i)("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    r("Ngay_sinh") = "Ngày sinh: "
                End If

                If dvSub(i)("Ho_khau").ToString <> "" Then
                    ' The residence text is upper-cased before ConvertToUper_Firt receives it.
                    r("Ho_khau") = "Hộ khẩu: " & ConvertToUper_Firt(dvSub(i)("Ho_khau").ToString.ToUpper)
                Else
                    r("Ho_khau") = "Hộ khẩu: "
                End If

                If dvSub(i)("Gioi_tinh").ToString <> "" Then
                    r("Gioi_tinh") = "Giới tính: " & dvSub(i)("Gioi_tinh").ToString
                Else
                    r("Gioi_tinh") = "Giới tính: "
                End If
                ' Major, candidate number and room fall back to a single space, while other empty
                ' fields keep only their label.
                If dvSub(i)("Chuyen_nganh").ToString <> "" Then
                    r("Du_thi_nganh") = dvSub(i)("Chuyen_nganh").ToString.ToUpper
                Else
                    r("Du_thi_nganh") = " "
                End If
                If dvSub(i)("Ma_kv").ToString <> "" Then
                    r("Khu_vuc") = "Khu vực: " & dvSub(i)("Ma_kv").ToString
                Else
                    r("Khu_vuc") = "Khu vực: "
                End If
                If dvSub(i)("So_bao_danh").ToString <> "" Then
                    r("So_bao_danh") = dvSub(i)("So_bao_danh").ToString
                Else
                    r("So_bao_danh") = " "
                End If
                If dvSub(i)("Ten_phong_thi").ToString <> "" Then
                    r("Ten_phong_thi") = dvSub(i)("Ten_phong_thi").ToString
                Else
                    r("Ten_phong_thi") = " "
                End If

                r("Ghi_chu") = ""
                r("Dia_diem_thi") = ""
                ' Joins institution and graduated major, so "A" and "B" give "A/ Ngành B" even
                ' when either is empty.
                r("Truong_dh_tn") = dvSub(i)("Ten_co_so_dao_tao").ToString & "/ Ngành " & dvSub(i)("Chuyen_nganh_tot_nghiep").ToString
                ' DBNull turns into "" and so falls to "Tiếng Anh"; any other value is converted
                ' to Boolean, and True prints "Miễn thi".
                If dvSub(i)("isMienThiNN").ToString <> "" AndAlso dvSub(i)("isMienThiNN") Then
                    r("Ngoai_ngu") = "Miễn thi"
                Else
                    r("Ngoai_ngu") = "Tiếng Anh"
                End If

                r("Url") = dvSub(i)("Url").ToString

                dtSub.Rows.Add(r)
            Next
        End If
        'Bind du lieu vao bao cao.
        subReport.DataSource = dtSub.DefaultView
        subReport.Binding(mTieu_de1, mTieu_de2, mTieu_de3)

    End Sub

End Class
