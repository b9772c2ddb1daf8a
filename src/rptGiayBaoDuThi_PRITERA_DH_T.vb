' Fills the DevExpress report's XrSubreport1 subreport with one record per row of the DataView
' given to the constructor. Just before the subreport prints, each source row is copied into a new
' table of string columns, with fixed label prefixes and formatting added. The table's default
' view and the three strings saved at construction are then handed to the subreport. The
' constructor must run first, since printing reads the stored view and strings.
Imports DevExpress.XtraReports.UI

Public Class rptGiayBaoDuThi_PRITERA_DH_T
    Dim dvSub As DataView
    Dim mTieu_de1 As String = ""
    Dim mTieu_de2 As String = ""
    Dim mTieu_de3 As String = ""

    ''' <summary>
    ''' The view and strings are only stored here and read at print time, so dv must not be Nothing
    ''' by then, because its Count is read.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "", _
                   Optional ByVal Tieu_de2 As String = "", _
                   Optional ByVal Tieu_de3 As String = "")
        InitializeComponent()
        dvSub = dv
        mTieu_de1 = Tieu_de1
        mTieu_de2 = Tieu_de2
        mTieu_de3 = Tieu_de3
    End Sub

    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' Assumes ReportSource holds a rptGiayBaoDuThi_PRITERA_DH_T_Sub_Left; any other type makes
        ' this cast fail.
        Dim srp As rptGiayBaoDuThi_PRITERA_DH_T_Sub_Left = CType(XrSubreport1.ReportSource, rptGiayBaoDuThi_PRITERA_DH_T_Sub_Left)
        Dim s As DataRow
        ' A fresh table is built on every BeforePrint, so rows never pile up across repeated
        ' prints. Every column is String so label text can be stored with the values.
        Dim dt As New DataTable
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
        dt.Columns.Add("Ghi_chu", GetType(String))
        dt.Columns.Add("Truong_dh_tn", GetType(String))
        dt.Columns.Add("Dia_diem_thi", GetType(String))
        dt.Columns.Add("Ngoai_ngu", GetType(String))
        dt.Columns.Add("Url", GetType(String))
        ' An empty view still passes an empty table and still calls Binding.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To dvSub.Count - 1
                s = dt.NewRow
                s.Item("Ma_ho_so") = dvSub(i).Item("Ma_ho_so").ToString

                s.Item("Ho_ten") = dvSub(i).Item("Ho_ten").ToString

                ' ToString turns DBNull into an empty string, so null and blank are both treated
                ' as missing. A date of 5 March 2001 becomes "Ngày sinh: 05/03/2001".
                If dvSub(i).Item("Ngay_sinh").ToString <> "" Then
                    s.Item("Ngay_sinh") = "Ngày sinh: " & _
                                          Format(dvSub(i).Item("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    s.Item("Ngay_sinh") = "Ngày sinh: " & ""
                End If

                If dvSub(i).Item("Ho_khau").ToString <> "" Then
                    ' The whole text is upper-cased before it is passed to ConvertToUper_Firt.
                    s.Item("Ho_khau") = "Hộ khẩu: " & _
                                        ConvertToUper_Firt(dvSub(i).Item("Ho_khau").ToString.ToUpper)
                Else
                    s.Item("Ho_khau") = "Hộ khẩu: " & ""
                End If

                If dvSub(i).Item("Gioi_tinh").ToString <> "" Then
                    s.Item("Gioi_tinh") = "Giới tính: " & dvSub(i).Item("Gioi_tinh").ToString
                Else
                    s.Item("Gioi_tinh") = "Giới tính: " & ""
                End If

                If dvSub(i).Item("Chuyen_nganh").ToString <> "" Then
                    s.Item("Du_thi_nganh") = dvSub(i).Item("Chuyen_nganh").ToString.ToUpper

                Else
                    ' Unlabelled fields get a single space when missing, while labelled fields
                    ' keep their prefix with nothing after it.
                    s.Item("Du_thi_nganh") = " "
                End If

                If dvSub(i).Item("Ma_kv").ToString <> "" Then
                    s.Item("Khu_vuc") = "Khu vực: " & _
                                        dvSub(i).Item("Ma_kv").ToString

                Else
                    s.Item("Khu_vuc") = "Khu vực: "
                End If

                If dvSub(i).Item("So_bao_danh").ToString <> "" Then
                    s.Item("So_bao_danh") = dvSub(i).Item("So_bao_danh").ToString
                Else
                    s.Item("So_bao_danh") = " "
                End If

                If dvSub(i).Item("Ten_phong_thi").ToString <> "" Then
                    s.Item("Ten_phong_thi") = dvSub(i).Item("Ten_phong_thi").ToString
                Else
                    s.Item("Ten_phong_thi") = " "
                End If

                s.Item("Ghi_chu") = ""
                s.Item("Dia_diem_thi") = ""

                ' There is no empty check here, so missing values still produce the "/ Ngành "
                ' separator.
                s.Item("Truong_dh_tn") = dvSub(i).Item("Ten_co_so_dao_tao").ToString _
                                            & "/ Ngành " & dvSub(i).Item("Chuyen_nganh_tot_nghiep").ToString

                ' AndAlso skips the Boolean conversion when the value is blank or null. Otherwise
                ' the value is converted implicitly: True gives "Miễn thi" and False gives "Tiếng
                ' Anh".
                If Not dvSub(i).Item("isMienThiNN").ToString = "" AndAlso
                    dvSub(i).Item("isMienThiNN") Then
                    s.Item("Ngoai_ngu") = "Miễn thi"
                Else
                    s.Item("Ngoai_ngu") = "Tiếng Anh"
                End If
                s.Item("Url") = dvSub(i).Item("Url").ToString

                dt.Rows.Add(s)

            Next
        End If
        ' The data source is assigned before Binding passes the three stored strings to the
        ' subreport.
        srp.DataSource = dt.DefaultView
        srp.Binding(mTieu_de1, mTieu_de2, mTieu_de3)

    End Sub

End Class
