' Prints exam admission cards two to a row. The report keeps the candidate DataView passed to its
' constructor. Just before each of its two subreports prints, that subreport builds its own
' string-only DataTable from the view. The first takes candidates at even positions (0, 2, 4, …)
' and the second those at odd positions (1, 3, 5, …), so the list splits into left and right
' columns with no one repeated. Each subreport gets the table's default view as its DataSource,
' and only then is Binding called. The view must be non-null before printing starts, because both
' handlers read its Count.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports ESS.Utilities
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class rptTheDuThi_TORSATRA_SDH
    ''' <summary>
    ''' Candidate rows shared by both BeforePrint handlers. They read it by position only and never
    ''' change it.
    ''' </summary>
    Dim dvSub As DataView

    Private Ghi_chu As String = ""
    ''' <summary>
    ''' Copied unchanged into the Dia_diem_thi column of every row on both sides.
    ''' </summary>
    Private Dia_diem_thi As String = ""

    ''' <summary>
    ''' Only stores the arguments. The tables are built later, at print time, in the BeforePrint
    ''' handlers.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de As String = "", Optional ByVal _Ghi_chu As String = "", Optional ByVal _Dia_diem_thi As String = "")
        InitializeComponent()
        dvSub = dv
        Ghi_chu = _Ghi_chu
        Dia_diem_thi = _Dia_diem_thi
    End Sub

    Private Sub XrSubreport1_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The cast assumes the subreport's ReportSource is an rptTheDuThi_TORSATRA_SDH_Sub_Left
        ' instance, or is Nothing.
        Dim rpt As rptTheDuThi_TORSATRA_SDH_Sub_Left = CType(XrSubreport1.ReportSource, rptTheDuThi_TORSATRA_SDH_Sub_Left)

        ' Every column is a string, so dates arrive as preformatted text. Columns this loop never
        ' sets (Uu_tien, Khu_vuc, Ho_khau, Truong_dh_tn, Ghi_chu_ngay_thi, Ngoai_ngu) stay DBNull.
        Dim dtSource As New DataTable
        dtSource.Columns.Add("Ma_ho_so", GetType(String))
        dtSource.Columns.Add("Ho_ten", GetType(String))
        dtSource.Columns.Add("Ngay_sinh", GetType(String))
        dtSource.Columns.Add("Gioi_tinh", GetType(String))
        dtSource.Columns.Add("Uu_tien", GetType(String))
        dtSource.Columns.Add("Khu_vuc", GetType(String))
        dtSource.Columns.Add("Ho_khau", GetType(String))
        dtSource.Columns.Add("Du_thi_nganh", GetType(String))
        dtSource.Columns.Add("So_bao_danh", GetType(String))
        dtSource.Columns.Add("Ten_tinh", GetType(String))
        dtSource.Columns.Add("Ten_phong_thi", GetType(String))
        dtSource.Columns.Add("Truong_dh_tn", GetType(String))
        dtSource.Columns.Add("Dia_diem_thi", GetType(String))
        dtSource.Columns.Add("Ghi_chu_ngay_thi", GetType(String))
        dtSource.Columns.Add("Ngoai_ngu", GetType(String))

        Dim row1 As DataRow
        Dim So_dong_in As Integer = 0
        Dim So_thia As Integer = dvSub.Count
        ' Math.Round uses banker's rounding by default, so 2.5 alone would round to 2. The tiny
        ' offset pushes it past the midpoint. For 4 rows the loop runs 2 times. For 5 rows,
        ' Round(2.50000001) = 3, plus 1 gives 4 passes.
        If So_thia Mod 2 = 0 Then
            So_dong_in = Math.Round(So_thia / 2 + 0.00000001, 0)
        Else
            So_dong_in = Math.Round(So_thia / 2 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            For j As Integer = 0 To So_dong_in - 1
                ' Passes beyond the data are skipped. With 5 rows, j = 0..3 gives positions 0, 2
                ' and 4, and position 6 is dropped.
                If (j * 2) < dvSub.Count Then
                    row1 = dtSource.NewRow

                    row1("Ma_ho_so") = dvSub(j * 2)("Ma_ho_so").ToString()
                    row1("Ho_ten") = dvSub(j * 2)("Ho_ten").ToString()
                    row1("Ten_tinh") = dvSub(j * 2)("Ten_tinh").ToString()
                    ' ToString() <> "" treats DBNull and an empty string alike. A birth date of 5
                    ' March 2001 becomes "05/03/2001".
                    If dvSub(j * 2)("Ngay_sinh").ToString() <> "" Then
                        row1("Ngay_sinh") = Format(dvSub(j * 2)("Ngay_sinh"), "dd/MM/yyyy")
                    Else
                        row1("Ngay_sinh") = ""
                    End If
                    If dvSub(j * 2)("Gioi_tinh").ToString() <> "" Then
                        row1("Gioi_tinh") = dvSub(j * 2)("Gioi_tinh").ToString()
                    Else
                        row1("Gioi_tinh") = ""
                    End If
                    If dvSub(j * 2)("Chuyen_nganh").ToString() <> "" Then
                        row1("Du_thi_nganh") = dvSub(j * 2)("Chuyen_nganh").ToString().ToUpper()
                    Else
                        ' Missing major, candidate number and room become a single space, while a
                        ' missing birth date or gender becomes an empty string.
                        row1("Du_thi_nganh") = " "
                    End If
                    If dvSub(j * 2)("So_bao_danh").ToString() <> "" Then
                        row1("So_bao_danh") = dvSub(j * 2)("So_bao_danh").ToString
                    Else
                        row1("So_bao_danh") = " "
                    End If
                    If dvSub(j * 2)("Ten_phong_thi").ToString() <> "" Then
                        row1("Ten_phong_thi") = dvSub(j * 2)("Ten_phong_thi").ToString
                    Else
                        row1("Ten_phong_thi") = " "
                    End If
                    row1("Dia_diem_thi") = Dia_diem_thi

                    dtSource.Rows.Add(row1)
                End If
            Next
        End If
        ' DataSource is set first so that Binding works on the freshly built rows. An empty view
        ' still yields an empty table with the full column set.
        rpt.DataSource = dtSource.DefaultView
        rpt.Binding()
    End Sub

    ''' <summary>
    ''' Same table shape and row count as the left handler, but it reads odd positions and also
    ''' fills Ho_khau and Khu_vuc.
    ''' </summary>
    Private Sub XrSubreport2_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport2.BeforePrint
        Dim rpt As rptTheDuThi_TORSATRA_SDH_Sub_Left = CType(XrSubreport2.ReportSource, rptTheDuThi_TORSATRA_SDH_Sub_Left)

        Dim dtSource As New DataTable
        dtSource.Columns.Add("Ma_ho_so", GetType(String))
        dtSource.Columns.Add("Ho_ten", GetType(String))
        dtSource.Columns.Add("Ngay_sinh", GetType(String))
        dtSource.Columns.Add("Gioi_tinh", GetType(String))
        dtSource.Columns.Add("Uu_tien", GetType(String))
        dtSource.Columns.Add("Khu_vuc", GetType(String))
        dtSource.Columns.Add("Ho_khau", GetType(String))
        dtSource.Columns.Add("Ten_tinh", GetType(String))
        dtSource.Columns.Add("Du_thi_nganh", GetType(String))
        dtSource.Columns.Add("So_bao_danh", GetType(String))
        dtSource.Columns.Add("Ten_phong_thi", GetType(String))
        dtSource.Columns.Add("Truong_dh_tn", GetType(String))
        dtSource.Columns.Add("Dia_diem_thi", GetType(String))
        dtSource.Columns.Add("Ghi_chu_ngay_thi", GetType(String))
        dtSource.Columns.Add("Ngoai_ngu", GetType(String))

        Dim row1 As DataRow
        Dim So_dong_in As Integer = 0
        Dim So_thia As Integer = dvSub.Count
        If So_thia Mod 2 = 0 Then
            So_dong_in = Math.Round(So_thia / 2 + 0.00000001, 0)
        Else
            So_dong_in = Math.Round(So_thia / 2 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            For j As Integer = 0 To So_dong_in - 1
                ' With 5 rows, j = 0..3 gives positions 1 and 3, and positions 5 and 7 are
                ' skipped. With 1 row, this side gets no rows at all.
                If (j * 2 + 1) < dvSub.Count Then
                    row1 = dtSource.NewRow

                    row1("Ma_ho_so") = dvSub(j * 2 + 1)("Ma_ho_so").ToString()
                    row1("Ho_ten") = dvSub(j * 2 + 1)("Ho_ten").ToString()
                    If dvSub(j * 2 + 1)("Ngay_sinh").ToString() <> "" Then
                        row1("Ngay_sinh") = Format(dvSub(j * 2 + 1)("Ngay_sinh"), "dd/MM/yyyy")
                    Else
                        row1("Ngay_sinh") = ""
                    End If
                    row1("Ten_tinh") = dvSub(j * 2 + 1)("Ten_tinh").ToString()
                    If dvSub(j * 2 + 1)("Ho_khau").ToString() <> "" Then
                        ' The text is upper-cased and then passed through
                        ' mdlCommon.ConvertToUper_Firt before the "Hộ khẩu: " label is prepended.
                        ' An empty value gives an empty field with no label.
                        row1("Ho_khau") = "Hộ khẩu: " & mdlCommon.ConvertToUper_Firt(dvSub(j * 2 + 1)("Ho_khau").ToString.ToUpper)
                    Else
                        row1("Ho_khau") = ""
                    End If
                    If dvSub(j * 2 + 1)("Gioi_tinh").ToString() <> "" Then
                        row1("Gioi_tinh") = dvSub(j * 2 + 1)("Gioi_tinh").ToString()
                    Else
                        row1("Gioi_tinh") = ""
                    End If
                    If dvSub(j * 2 + 1)("Chuyen_nganh").ToString() <> "" Then
                        row1("Du_thi_nganh") = dvSub(j * 2 + 1)("Chuyen_nganh").ToString().ToUpper()
                    Else
                        row1("Du_thi_nganh") = " "
                    End If
                    If dvSub(j * 2 + 1)("Ma_kv").ToString() <> "" Then
                        row1("Khu_vuc") = "Khu vực: " & dvSub(j * 2 + 1)("Ma_kv").ToString()
                    Else
                        ' Unlike Ho_khau, the "Khu vực: " label is printed even when Ma_kv is
                        ' empty.
                        row1("Khu_vuc") = "Khu vực: "
                    End If
                    If dvSub(j * 2 + 1)("So_bao_danh").ToString() <> "" Then
                        row1("So_bao_danh") = dvSub(j * 2 + 1)("So_bao_danh").ToString
                    Else
                        row1("So_bao_danh") = " "
                    End If

                    If dvSub(j * 2 + 1)("Ten_phong_thi").ToString() <> "" Then
                        row1("Ten_phong_thi") = dvSub(j * 2 + 1)("Ten_phong_thi").ToString
                    Else
                        row1("Ten_phong_thi") = " "
                    End If
                    row1("Dia_diem_thi") = Dia_diem_thi

                    dtSource.Rows.Add(row1)
                End If
            Next
        End If
        rpt.DataSource = dtSource.DefaultView
        ' Called after DataSource is assigned, as in the left handler, so both halves are bound
        ' the same way.
        rpt.Binding()
    End Sub

End Class
