''' <summary>
''' Report that lays out the applicant cards in two columns, each column being its own copy of
''' rpt_RALVAVIA_TheDuThi_Sub.
''' </summary>
Public Class rpt_RALVAVIA_TheDuThi
    ''' <summary>
    ''' Both columns read their rows from this one view by position, so its sort order decides which
    ''' card lands in which column and slot.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' Caption text that is copied into Tieu_de1 of each column's subreport before its rows are
    ''' bound.
    ''' </summary>
    Dim mTieu_de As String = "ĐỢT 1  NĂM 2021"
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de As String = "")
        InitializeComponent()
        ' Both fields must be set here, before printing starts, because the two BeforePrint
        ' handlers read them.
        dvSub = dv
        mTieu_de = Tieu_de
    End Sub
    ''' <summary>
    ''' Fills the left column with the even-indexed rows of dvSub (0, 2, 4, ...).
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The designer sets ReportSource to rpt_RALVAVIA_TheDuThi_Sub; CType throws if it holds
        ' any other report type.
        Dim sub1 As rpt_RALVAVIA_TheDuThi_Sub = CType(XrSubreport1.ReportSource, rpt_RALVAVIA_TheDuThi_Sub)
        ' A new table is built on every BeforePrint call, so rows from an earlier print pass are
        ' not carried over.
        Dim _datasource As New DataTable

        ' Every column is String because each cell receives finished display text, including
        ' labels and the formatted date.
        _datasource.Columns.Add("Ho_ten", GetType(String))
        _datasource.Columns.Add("Ngay_sinh", GetType(String))
        _datasource.Columns.Add("Gioi_tinh", GetType(String))
        _datasource.Columns.Add("Uu_tien", GetType(String))
        _datasource.Columns.Add("Khu_vuc", GetType(String))
        _datasource.Columns.Add("Ho_khau", GetType(String))
        _datasource.Columns.Add("Du_thi_nganh", GetType(String))
        _datasource.Columns.Add("So_bao_danh", GetType(String))
        _datasource.Columns.Add("Ten_phong_thi", GetType(String))
        Dim j As Integer = 0
        ' i holds the row count here and is then reused as the loop counter below.
        Dim i As Integer = dvSub.Count
        If i Mod 2 = 0 Then
            ' With an even count, i / 2 is whole and the addend changes nothing; for example, 4
            ' rows give j = 2.
            j = Math.Round(i / 2 + 0.00000001, 0)
        Else
            ' With an odd count, the tiny addend lifts the .5 above one half, so Math.Round rounds
            ' up instead of to the even number it uses by default; for example, 5 rows give
            ' 2.50000001, which rounds to 3, and adding 1 gives 4.
            j = Math.Round(i / 2 + 0.00000001, 0) + 1
        End If
        sub1.Tieu_de1.Text = mTieu_de
        ' An empty view adds no rows, so the column binds to an empty table that still shows the
        ' caption.
        If dvSub.Count > 0 Then

            'Thực hiện việc fill data vào đây
            For i = 0 To dvSub.Count - 1

                ' The loop visits every i, but this guard keeps only rows inside the view; with 5
                ' rows, i = 0, 1, 2 map to rows 0, 2, 4, and i = 3 maps to 6, which is skipped.
                If i * 2 + 0 < dvSub.Count Then
                    Dim r As DataRow = _datasource.NewRow
                    r("Ho_ten") = dvSub(i * 2 + 0).Item("Ho_ten").ToString
                    ' A DBNull cell gives "" from ToString, so missing values take the Else
                    ' branch.
                    If dvSub(i * 2 + 0).Item("Ngay_sinh").ToString <> "" Then
                        ' The date is written as day/month/year, followed on the same line by the
                        ' place from Ten_tinh.
                        r("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(i * 2 + 0)("Ngay_sinh"), "dd/MM/yyyy") & "   " & "Tại: " & dvSub(i * 2 + 0).Item("Ten_tinh").ToString
                    Else
                        ' Fields with a label keep only the label when the value is empty, while
                        ' fields without one (major, candidate number, room) get a single space.
                        r("Ngay_sinh") = "Ngày sinh: "
                    End If
                    If dvSub(i * 2 + 0).Item("Gioi_tinh").ToString <> "" Then
                        r("Gioi_tinh") = "Giới tính: " & dvSub(i * 2 + 0).Item("Gioi_tinh").ToString
                    Else
                        r("Gioi_tinh") = "Giới tính: "
                    End If
                    If dvSub(i * 2 + 0).Item("Chuyen_nganh").ToString <> "" Then
                        r("Du_thi_nganh") = dvSub(i * 2 + 0).Item("Chuyen_nganh").ToString
                    Else
                        r("Du_thi_nganh") = " "
                    End If
                    If dvSub(i * 2 + 0).Item("Ma_kv").ToString <> "" Then
                        r("Khu_vuc") = "Khu vực: " & dvSub(i * 2 + 0).Item("Ma_kv").ToString
                    Else
                        r("Khu_vuc") = "Khu vực: "
                    End If
                    If dvSub(i * 2 + 0).Item("So_bao_danh").ToString <> "" Then
                        r("So_bao_danh") = dvSub(i * 2 + 0).Item("So_bao_danh").ToString
                    Else
                        r("So_bao_danh") = " "
                    End If
                    If dvSub(i * 2 + 0).Item("Ten_phong_thi").ToString <> "" Then
                        r("Ten_phong_thi") = dvSub(i * 2 + 0).Item("Ten_phong_thi").ToString
                    Else
                        r("Ten_phong_thi") = " "
                    End If
                    ' Each accepted source row becomes exactly one card in this column.
                    _datasource.Rows.Add(r)
                End If
            Next
        End If
        ' The subreport receives the table's view, and Binding is called only after DataSource has
        ' been assigned.
        sub1.DataSource = _datasource.DefaultView
        sub1.Binding()
    End Sub

    ''' <summary>
    ''' Mirrors the left-column handler with an offset of 1, so it takes the odd-indexed rows (1, 3,
    ''' 5, ...); any change to the card fields must be made in both handlers.
    ''' </summary>
    Private Sub XrSubreport2_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport2.BeforePrint
        Dim sub1 As rpt_RALVAVIA_TheDuThi_Sub = CType(XrSubreport2.ReportSource, rpt_RALVAVIA_TheDuThi_Sub)
        Dim _datasource As New DataTable

        _datasource.Columns.Add("Ho_ten", GetType(String))
        _datasource.Columns.Add("Ngay_sinh", GetType(String))
        _datasource.Columns.Add("Gioi_tinh", GetType(String))
        _datasource.Columns.Add("Uu_tien", GetType(String))
        _datasource.Columns.Add("Khu_vuc", GetType(String))
        _datasource.Columns.Add("Ho_khau", GetType(String))
        _datasource.Columns.Add("Du_thi_nganh", GetType(String))
        _datasource.Columns.Add("So_bao_danh", GetType(String))
        _datasource.Columns.Add("Ten_phong_thi", GetType(String))
        Dim j As Integer = 0
        Dim i As Integer = dvSub.Count
        If i Mod 2 = 0 Then
            j = Math.Round(i / 2 + 0.00000001, 0)
        Else
            j = Math.Round(i / 2 + 0.00000001, 0) + 1
        End If
        ' The caption is also set here, so both columns show the same heading.
        sub1.Tieu_de1.Text = mTieu_de
        If dvSub.Count > 0 Then

            'Thực hiện việc fill data vào đây
            For i = 0 To dvSub.Count - 1

                ' With 5 rows, i = 0, 1 map to rows 1 and 3, while i = 2 maps to 5 and is skipped,
                ' so this column is one card shorter when the count is odd.
                If i * 2 + 1 < dvSub.Count Then
                    Dim r As DataRow = _datasource.NewRow
                    r("Ho_ten") = dvSub(i * 2 + 1).Item("Ho_ten").ToString
                    If dvSub(i * 2 + 1).Item("Ngay_sinh").ToString <> "" Then
                        ' Uses the same date and place format as the left column, so cards in both
                        ' columns look alike.
                        r("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(i * 2 + 1)("Ngay_sinh"), "dd/MM/yyyy") & "   " & "Tại: " & dvSub(i * 2 + 1).Item("Ten_tinh").ToString
                    Else
                        r("Ngay_sinh") = "Ngày sinh: "
                    End If
                    If dvSub(i * 2 + 1).Item("Gioi_tinh").ToString <> "" Then
                        r("Gioi_tinh") = "Giới tính: " & dvSub(i * 2 + 1).Item("Gioi_tinh").ToString
                    Else
                        r("Gioi_tinh") = "Giới tính: "
                    End If
                    If dvSub(i * 2 + 1).Item("Chuyen_nganh").ToString <> "" Then
                        r("Du_thi_nganh") = dvSub(i * 2 + 1).Item("Chuyen_nganh").ToString
                    Else
                        r("Du_thi_nganh") = " "
                    End If
                    If dvSub(i * 2 + 1).Item("Ma_kv").ToString <> "" Then
                        r("Khu_vuc") = "Khu vực: " & dvSub(i * 2 + 1).Item("Ma_kv").ToString
                    Else
                        r("Khu_vuc") = "Khu vực: "
                    End If
                    If dvSub(i * 2 + 1).Item("So_bao_danh").ToString <> "" Then
                        r("So_bao_danh") = dvSub(i * 2 + 1).Item("So_bao_danh").ToString
                    Else
                        r("So_bao_danh") = " "
                    End If
                    If dvSub(i * 2 + 1).Item("Ten_phong_thi").ToString <> "" Then
                        r("Ten_phong_thi") = dvSub(i * 2 + 1).Item("Ten_phong_thi").ToString
                    Else
                        r("Ten_phong_thi") = " "
                    End If
                    _datasource.Rows.Add(r)
                End If
            Next
        End If
        ' Assignment comes before Binding here as well, in the same order as the left column.
        sub1.DataSource = _datasource.DefaultView
        sub1.Binding()
    End Sub
End Class
