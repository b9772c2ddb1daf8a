' Lays out admission cards in two side-by-side subreports by dealing the rows of one supplied
' DataView alternately between them. The constructor stores the view and two title strings. Each
' subreport's BeforePrint handler then builds a fresh string-only DataTable from its share of the
' rows, turns raw fields into labelled display text, and passes it and the titles to the
' subreport. Both handlers read the same stored fields, so the view must be set to a non-Nothing
' value before the report prints.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports ESS.Constants
Public Class rptTheDuThi_PRITERA
    ''' <summary>
    ''' Source rows shared by both subreports; the BeforePrint handlers only read them and never
    ''' change them.
    ''' </summary>
    Dim dvSub As DataView
    Dim mTieu_de1 As String = "", mTieu_de2 As String = ""
    ''' <summary>
    ''' Titles default to empty strings and are kept so each BeforePrint handler can pass them to
    ''' its subreport at print time.
    ''' </summary>
    Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "")

        ' This call is required by the designer.
        InitializeComponent()
        dvSub = dv
        mTieu_de1 = Tieu_de1
        mTieu_de2 = Tieu_de2
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Runs just before the first subreport prints and fills it with the even-indexed rows (0, 2,
    ''' 4, ...). The cast expects ReportSource to hold an rptTheDuThi_PRITERA_Sub instance; any
    ''' other type throws an InvalidCastException.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        Dim xrSub As rptTheDuThi_PRITERA_Sub = CType(XrSubreport1.ReportSource, rptTheDuThi_PRITERA_Sub)
        Dim dt As New DataTable
        ' Every column is String because each value is preformatted text with its label already
        ' attached.
        dt.Columns.Add("Ho_ten", GetType(String))
        dt.Columns.Add("Ngay_sinh", GetType(String))
        dt.Columns.Add("Gioi_tinh", GetType(String))
        dt.Columns.Add("Uu_tien", GetType(String))
        dt.Columns.Add("Khu_vuc", GetType(String))
        dt.Columns.Add("Ho_khau", GetType(String))
        dt.Columns.Add("Ten_truong12", GetType(String))
        dt.Columns.Add("Du_thi_nganh", GetType(String))
        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ten_phong_thi", GetType(String))
        dt.Columns.Add("Url", GetType(String))
        
        Dim i As Integer = 0
        Dim ir As Integer = dvSub.Count
        If ir Mod 2 = 0 Then
            ' Math.Round defaults to round-half-to-even, so 2.5 alone would round to 2; the tiny
            ' offset pushes exact halves up. For a count of 6, i is 3; for 5, 2.5 rounds to 3 and
            ' then 1 is added, giving 4.
            i = Math.Round(ir / 2 + 0.00000001, 0)
        Else
            i = Math.Round(ir / 2 + 0.00000001, 0) + 1
        End If

        xrSub.Title2.Text = mTieu_de1
        If dvSub.Count > 0 Then
            For j = 0 To dvSub.Count - 1
                ' Only indices below the count are copied, so the passes after the halfway point
                ' have no effect. With 5 rows, j = 0, 1, 2 copy rows 0, 2, 4, and j = 3 (index 6)
                ' is skipped.
                If j * 2 < dvSub.Count Then
                    Dim r1 As DataRow = dt.NewRow()
                    r1("Ho_ten") = dvSub(j * 2)("Ho_ten").ToString
                    ' A DBNull value gives an empty string from ToString, so a missing field falls
                    ' to the branch that prints only the label.
                    If dvSub(j * 2)("Ngay_sinh").ToString <> "" Then
                        r1("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(j * 2)("Ngay_sinh"), "dd/MM/yyyy")
                    Else
                        r1("Ngay_sinh") = "Ngày sinh: "
                    End If
                    ' There is no emptiness check here, so when both the school name and its code
                    ' are blank the cell still reads " ()".
                    r1("Ten_truong12") = dvSub(j * 2)("Ten_truong12").ToString & " (" & dvSub(j * 2)("Ma_truong12").ToString & ")"
                    If dvSub(j * 2)("Gioi_tinh").ToString <> "" Then
                        r1("Gioi_tinh") = "Giới tính: " & dvSub(j * 2)("Gioi_tinh").ToString
                    Else
                        r1("Gioi_tinh") = "Giới tính: " 
                    End If
                    If dvSub(j * 2)("Uu_tien").ToString <> "" Then
                        r1("Uu_tien") = "Ưu tiên ĐT: " & dvSub(j * 2)("Uu_tien").ToString
                    Else
                        r1("Uu_tien") = "Ưu tiên ĐT: " 
                    End If
                    ' Fields without a label get a single space rather than an empty string when
                    ' blank.
                    If dvSub(j * 2)("Chuyen_nganh").ToString <> "" Then
                        r1("Du_thi_nganh") = dvSub(j * 2)("Chuyen_nganh").ToString & " (" & dvSub(j * 2)("Ma_chuyen_nganh").ToString & ")"
                    Else
                        r1("Du_thi_nganh") = " "
                    End If
                   
                    If dvSub(j * 2)("Ma_kv").ToString <> "" Then
                        r1("Khu_vuc") = "Khu vực: " & dvSub(j * 2)("Ma_kv").ToString
                    Else
                        r1("Khu_vuc") = "Khu vực: " 
                    End If
                    If dvSub(j * 2)("So_bao_danh").ToString <> "" Then
                        r1("So_bao_danh") = dvSub(j * 2)("So_bao_danh").ToString
                    Else
                        r1("So_bao_danh") = " "
                    End If
                    If dvSub(j * 2)("Ten_phong_thi").ToString <> "" Then
                        r1("Ten_phong_thi") = dvSub(j * 2)("Ten_phong_thi").ToString
                    Else
                        r1("Ten_phong_thi") = " "
                    End If
                    r1("Url") = dvSub(j * 2)("Url").ToString
                    
                    dt.Rows.Add(r1)
                End If
            Next          
        End If
        ' The table is rebuilt on every BeforePrint, so repeated previews or prints never pile up
        ' rows from earlier passes.
        xrSub.DataSource = dt.DefaultView
        xrSub.Binding(mTieu_de1, mTieu_de2)
    End Sub

    ''' <summary>
    ''' Mirrors the first handler for the second subreport and takes the odd-indexed rows (1, 3, 5,
    ''' ...), so the two columns interleave the view's order.
    ''' </summary>
    Private Sub XrSubreport2_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport2.BeforePrint
        Dim xrSub As rptTheDuThi_PRITERA_Sub = CType(XrSubreport2.ReportSource, rptTheDuThi_PRITERA_Sub)
        Dim dt As New DataTable
        dt.Columns.Add("Ho_ten", GetType(String))
        dt.Columns.Add("Ngay_sinh", GetType(String))
        dt.Columns.Add("Gioi_tinh", GetType(String))
        dt.Columns.Add("Uu_tien", GetType(String))
        dt.Columns.Add("Khu_vuc", GetType(String))
        dt.Columns.Add("Ho_khau", GetType(String))
        dt.Columns.Add("Ten_truong12", GetType(String))
        dt.Columns.Add("Du_thi_nganh", GetType(String))
        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ten_phong_thi", GetType(String))
        dt.Columns.Add("Url", GetType(String))
        Dim i As Integer = 0
        Dim ir As Integer = dvSub.Count
        If ir Mod 2 = 0 Then
            i = Math.Round(ir / 2 + 0.00000001, 0)
        Else
            i = Math.Round(ir / 2 + 0.00000001, 0) + 1
        End If

        xrSub.Title2.Text = mTieu_de1
        If dvSub.Count > 0 Then
            For j = 0 To dvSub.Count - 1
                ' With 5 rows, j = 0 and 1 copy rows 1 and 3, and j = 2 (index 5) copies nothing.
                ' With a single row, this subreport stays empty.
                If j * 2 + 1 < dvSub.Count Then
                    Dim r1 As DataRow = dt.NewRow()
                    r1("Ho_ten") = dvSub(j * 2 + 1)("Ho_ten").ToString
                    If dvSub(j * 2 + 1)("Ngay_sinh").ToString <> "" Then
                        r1("Ngay_sinh") = "Ngày sinh: " & Format(dvSub(j * 2 + 1)("Ngay_sinh"), "dd/MM/yyyy")
                    Else
                        r1("Ngay_sinh") = "Ngày sinh: "
                    End If
                    r1("Ten_truong12") = dvSub(j * 2 + 1)("Ten_truong12").ToString & " (" & dvSub(j * 2 + 1)("Ma_truong12").ToString & ")"
                    If dvSub(j * 2 + 1)("Gioi_tinh").ToString <> "" Then
                        r1("Gioi_tinh") = "Giới tính: " & dvSub(j * 2 + 1)("Gioi_tinh").ToString
                    Else
                        r1("Gioi_tinh") = "Giới tính: "
                    End If
                    If dvSub(j * 2 + 1)("Uu_tien").ToString <> "" Then
                        r1("Uu_tien") = "Ưu tiên ĐT: " & dvSub(j * 2 + 1)("Uu_tien").ToString
                    Else
                        r1("Uu_tien") = "Ưu tiên ĐT: "
                    End If
                    If dvSub(j * 2 + 1)("Chuyen_nganh").ToString <> "" Then
                        r1("Du_thi_nganh") = dvSub(j * 2 + 1)("Chuyen_nganh").ToString & " (" & dvSub(j * 2 + 1)("Ma_chuyen_nganh").ToString & ")"
                    Else
                        r1("Du_thi_nganh") = " "
                    End If
                   
                    If dvSub(j * 2 + 1)("Ma_kv").ToString <> "" Then
                        r1("Khu_vuc") = "Khu vực: " & dvSub(j * 2 + 1)("Ma_kv").ToString
                    Else
                        r1("Khu_vuc") = "Khu vực: "
                    End If
                    If dvSub(j * 2 + 1)("So_bao_danh").ToString <> "" Then
                        r1("So_bao_danh") = dvSub(j * 2 + 1)("So_bao_danh").ToString
                    Else
                        r1("So_bao_danh") = " "
                    End If
                    If dvSub(j * 2 + 1)("Ten_phong_thi").ToString <> "" Then
                        r1("Ten_phong_thi") = dvSub(j * 2 + 1)("Ten_phong_thi").ToString
                    Else
                        r1("Ten_phong_thi") = " "
                    End If
                    r1("Url") = dvSub(j * 2 + 1)("Url").ToString
                    dt.Rows.Add(r1)
                End If
            Next
        End If
        ' Title2 already holds the first title, and Binding receives both titles after the new
        ' data source is set.
        xrSub.DataSource = dt.DefaultView
        xrSub.Binding(mTieu_de1, mTieu_de2)
    End Sub
End Class
