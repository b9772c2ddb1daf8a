' Builds the exam-card report. The constructor stores the candidate rows, a note and an exam
' location. Each time the sub-report prints, every candidate row is turned into a row of
' ready-formatted text and handed to the sub-report. The candidate rows are kept as a shared
' reference, so they are read only when printing happens, not when the report is built.
Imports ESS.Utils
Imports ESS.Utils.Resource
Public Class rpt_ALTELOR_TheDuThi
    ''' <summary>
    ''' Only the row count and the column values are read from this view, so it must expose every
    ''' column the BeforePrint handler reads.
    ''' </summary>
    Private dvSub As DataView
    ''' <summary>
    ''' Copied unchanged into every row as Ghi_chu_ngay_thi, and Dia_diem_thi likewise into
    ''' Dia_diem_thi.
    ''' </summary>
    Private Ghi_chu As String = ""
    Private Dia_diem_thi As String = ""
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de As String = "", Optional ByVal _Ghi_chu As String = "", Optional ByVal _Dia_diem_thi As String = "")
        InitializeComponent()
        Me.dvSub = dv
        Me.Ghi_chu = _Ghi_chu
        Me.Dia_diem_thi = _Dia_diem_thi
    End Sub

    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint


        ' The cast holds only while the designer keeps rpt_ALTELOR_TheDuThi_Sub_Left as the
        ' ReportSource.
        Dim rpt As rpt_ALTELOR_TheDuThi_Sub_Left = XrSubreport1.ReportSource
        ' Every column is a String, so dates and labels are formatted here and the sub-report only
        ' displays the text.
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
        dt.Columns.Add("Truong_dh_tn", GetType(String))
        dt.Columns.Add("Dia_diem_thi", GetType(String))
        dt.Columns.Add("Ghi_chu_ngay_thi", GetType(String))
        dt.Columns.Add("Ngoai_ngu", GetType(String))
        dt.Columns.Add("Url", GetType(String))
        dt.Columns.Add("filePath_ChuKySo", GetType(String))
        ' With zero rows the table stays empty but is still bound, so the sub-report prints no
        ' cards instead of keeping old data.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To dvSub.Count - 1
                Dim rw As DataRow = dt.NewRow
                rw("Ma_ho_so") = dvSub.Item(i)("Ma_ho_so").ToString()
                rw("Ho_ten") = dvSub.Item(i)("Ho_ten").ToString()
                ' DBNull.ToString gives "", so null and empty values both keep just the label. For
                ' example, a date of 5 March 1990 becomes "Ngày sinh: 05/03/1990".
                If dvSub.Item(i)("Ngay_sinh").ToString <> "" Then
                    rw("Ngay_sinh") = "Ngày sinh: " & Format(dvSub.Item(i)("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    rw("Ngay_sinh") = "Ngày sinh: "
                End If

                If dvSub.Item(i)("Ten_tinh").ToString <> "" Then
                    rw("Ho_khau") = dvSub.Item(i)("Ten_tinh").ToString
                Else
                    rw("Ho_khau") = ""
                End If
                If dvSub.Item(i)("Gioi_tinh").ToString <> "" Then
                    rw("Gioi_tinh") = "Giới tính: " & dvSub.Item(i)("Gioi_tinh").ToString
                Else
                    rw("Gioi_tinh") = "Giới tính: "
                End If
                ' Ten_he appears only when Chuyen_nganh is filled in. Otherwise the field is a
                ' single space.
                If dvSub.Item(i)("Chuyen_nganh").ToString <> "" Then
                    rw("Du_thi_nganh") = dvSub.Item(i)("Ten_he").ToString & " " & dvSub.Item(i)("Chuyen_nganh").ToString
                Else
                    rw("Du_thi_nganh") = " "
                End If
                If dvSub.Item(i)("Uu_tien").ToString <> "" Then
                    rw("Uu_tien") = "Đối tượng ưu tiên: " & dvSub.Item(i)("Uu_tien").ToString
                Else
                    rw("Uu_tien") = "Đối tượng ưu tiên: "
                End If
                If dvSub.Item(i)("Ma_kv").ToString <> "" Then
                    rw("Khu_vuc") = "Khu vực: " & dvSub.Item(i)("Ma_kv").ToString
                Else
                    rw("Khu_vuc") = "Khu vực: "
                End If
                ' Missing values become a single space rather than an empty string, as with the
                ' major and the exam room.
                If dvSub.Item(i)("So_bao_danh").ToString <> "" Then
                    rw("So_bao_danh") = dvSub.Item(i)("So_bao_danh").ToString

                Else
                    rw("So_bao_danh") = " "
                End If
                If dvSub.Item(i)("Ten_phong_thi").ToString <> "" Then
                    rw("Ten_phong_thi") = dvSub.Item(i)("Ten_phong_thi").ToString

                Else
                    rw("Ten_phong_thi") = " "
                End If
                rw("Dia_diem_thi") = Dia_diem_thi
                ' The "/ Ngành " separator is always written, even when both parts are blank.
                rw("Truong_dh_tn") = dvSub.Item(i)("Ten_co_so_dao_tao").ToString & "/ Ngành " & dvSub.Item(i)("Chuyen_nganh_tot_nghiep").ToString
                rw("Ghi_chu_ngay_thi") = Ghi_chu

                ' AndAlso skips CBool for null or empty values, which fall through to "Tiếng Anh"
                ' just as False does.
                If dvSub.Item(i)("isMienThiNN").ToString <> "" AndAlso CBool(dvSub.Item(i)("isMienThiNN")) Then
                    rw("Ngoai_ngu") = "Miễn thi"
                Else
                    rw("Ngoai_ngu") = "Tiếng Anh"
                End If
                rw("Url") = dvSub.Item(i)("Url").ToString
                ' The same signature image path is written into every row.
                If filePath_Img_ChuKySo <> "" Then
                    rw("filePath_ChuKySo") = filePath_Img_ChuKySo
                Else
                    rw("filePath_ChuKySo") = ""
                End If
                dt.Rows.Add(rw)
            Next
        End If

        ' The data source is set before Binding is called, so the binding sees the new table.
        rpt.DataSource = dt.DefaultView
        rpt.Binding()
    End Sub
End Class
