''' <summary>
''' Builds the candidate card report from rows supplied to the constructor. When the subreport is
''' about to print, its handler copies each row into a new table of string columns, adding
''' Vietnamese captions and formatting the date, address and programme text. It then gives that
''' table to the left subreport and calls its Binding, so the subreport's fields read the prepared
''' text.
''' </summary>
Public Class rptTheDuThi_TORSATRA
    ''' <summary>
    ''' Set only by the constructor and read in the subreport's BeforePrint handler.
    ''' </summary>
    Dim dvSub As DataView
    Sub New(ByVal dv As DataView, Optional ByVal Tieu_de As String = "")
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        dvSub = dv
    End Sub
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' CType throws InvalidCastException if the subreport's source is not
        ' rptTheDuThi_TORSATRA_Sub_Left.
        Dim rpt As rptTheDuThi_TORSATRA_Sub_Left = CType(Me.XrSubreport1.ReportSource, rptTheDuThi_TORSATRA_Sub_Left)
        'Tạo bảng dữ liệu
        Dim myTable As New DataTable
        ' Every column is String so the captioned, formatted text is stored exactly as it will
        ' print.
        myTable.Columns.Add("Ho_ten", GetType(String))
        myTable.Columns.Add("Ngay_sinh", GetType(String))
        myTable.Columns.Add("Gioi_tinh", GetType(String))
        myTable.Columns.Add("Uu_tien", GetType(String))
        myTable.Columns.Add("Khu_vuc", GetType(String))
        myTable.Columns.Add("Ho_khau", GetType(String))
        myTable.Columns.Add("Du_thi_nganh", GetType(String))
        myTable.Columns.Add("So_bao_danh", GetType(String))
        myTable.Columns.Add("Ten_phong_thi", GetType(String))
        ' With no rows the loop is skipped, and the subreport still receives an empty table.
        If dvSub.Count > 0 Then
            Dim i = 0
            For i = 0 To dvSub.Count - 1
                Dim row As DataRow = myTable.NewRow()
                row("Ho_ten") = dvSub(i)("Ho_ten").ToString()
                If dvSub(i)("Ngay_sinh").ToString() <> "" Then
                    ' For example, a date of 5 March 2003 becomes "Ngày sinh: 05/03/2003".
                    row("Ngay_sinh") = "Ngày sinh: " + Format(dvSub(i)("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    ' An empty value keeps its caption, so the card shows the label with a blank
                    ' after it.
                    row("Ngay_sinh") = "Ngày sinh: "
                End If
                If dvSub(i)("Ho_khau").ToString() <> "" Then
                    ' The whole address is upper-cased before it is passed to ConvertToUper_Firt.
                    row("Ho_khau") = "Hộ khẩu: " + ConvertToUper_Firt(dvSub(i)("Ho_khau").ToString.ToUpper)
                Else
                    row("Ho_khau") = "Hộ khẩu: "
                End If
                If dvSub(i)("Gioi_tinh").ToString() <> "" Then
                    row("Gioi_tinh") = "Giới tính: " + dvSub(i)("Gioi_tinh").ToString()
                Else
                    row("Gioi_tinh") = "Giới tính: "
                End If
                ' Codes are matched as exact text, so "1,2" is one combined code and anything
                ' unmatched, such as "1, 2", gets "KTA".
                If dvSub(i)("Nhom_nganh").ToString = "1,2" Then
                    row("Du_thi_nganh") = "KTA01, KTA02- Đại học chính quy"
                ElseIf dvSub(i)("Nhom_nganh").ToString = "3,4" Then
                    row("Du_thi_nganh") = "KTA03, KTA04 - Đại học chính quy"
                ElseIf dvSub(i)("Nhom_nganh").ToString = "1" Then
                    row("Du_thi_nganh") = "KTA01 - Đại học chính quy"
                ElseIf dvSub(i)("Nhom_nganh").ToString = "2" Then
                    row("Du_thi_nganh") = "KTA02 - Đại học chính quy"
                ElseIf dvSub(i)("Nhom_nganh").ToString = "3" Then
                    row("Du_thi_nganh") = "KTA03 - Đại học chính quy"
                ElseIf dvSub(i)("Nhom_nganh").ToString = "4" Then
                    row("Du_thi_nganh") = "KTA04 - Đại học chính quy"
                Else
                    row("Du_thi_nganh") = "KTA"
                End If
                If dvSub(i)("Ma_kv").ToString() <> "" Then
                    row("Khu_vuc") = "Khu vực: " + dvSub(i)("Ma_kv").ToString()
                Else
                    row("Khu_vuc") = "Khu vực: "
                End If
                If dvSub(i)("So_bao_danh").ToString() <> "" Then
                    row("So_bao_danh") = dvSub(i)("So_bao_danh").ToString()
                Else
                    row("So_bao_danh") = " "
                End If
                If dvSub(i)("Ten_phong_thi").ToString() <> "" Then
                    row("Ten_phong_thi") = dvSub(i)("Ten_phong_thi").ToString()
                Else
                    row("Ten_phong_thi") = " "
                End If
                myTable.Rows.Add(row)
            Next
        End If
        ' DataSource must be set before Binding, which passes the current DataSource to each
        ' binding.
        rpt.DataSource = myTable.DefaultView
        rpt.Binding()
    End Sub
End Class
