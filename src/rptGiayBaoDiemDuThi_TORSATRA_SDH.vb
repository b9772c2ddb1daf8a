' Builds the rows printed by the embedded left-hand subreport. The constructor stores a source
' view and two caption strings. Just before the subreport prints, its handler copies each source
' row into a fresh table, adding text labels and guarding the date, flag and number fields. It
' then hands that table to the subreport. The constructor must have run first, because the handler
' reads the stored view.
Imports DevExpress.XtraReports.UI
Public Class rptGiayBaoDiemDuThi_TORSATRA_SDH
    Dim dvSub As Data.DataView
    Private Ghi_chu As String = ""
    Private Dia_diem_thi As String = ""
    ''' <summary>
    ''' Only the second and third optional captions are kept. Tieu_de is accepted but never stored.
    ''' </summary>
    Public Sub New(dv As Data.DataView, Optional Tieu_de As String = "", Optional Tieu_de1 As String = "", Optional Tieu_de2 As String = "")

        InitializeComponent()
        dvSub = dv
        Ghi_chu = Tieu_de1
        Dia_diem_thi = Tieu_de2
    End Sub

    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' DirectCast throws if the subreport's source is any other report type.
        Dim rpt As rptGiayBaoDiemDuThi_TORSATRA_SDH_Sub_Left = DirectCast(XrSubreport1.ReportSource, rptGiayBaoDiemDuThi_TORSATRA_SDH_Sub_Left)
        ' The table is rebuilt on every BeforePrint, so printing again does not pile up rows from
        ' an earlier pass.
        Dim dt As New Data.DataTable

        dt.Columns.Add("Ma_ho_so", GetType(System.String))
        dt.Columns.Add("Ho_ten", GetType(System.String))
        dt.Columns.Add("Ngay_sinh", GetType(System.String))
        dt.Columns.Add("Gioi_tinh", GetType(System.String))
        dt.Columns.Add("Uu_tien", GetType(System.String))
        dt.Columns.Add("Khu_vuc", GetType(System.String))
        dt.Columns.Add("Ho_khau", GetType(System.String))
        dt.Columns.Add("Du_thi_nganh", GetType(System.String))
        dt.Columns.Add("So_bao_danh", GetType(System.String))
        dt.Columns.Add("Ten_phong_thi", GetType(System.String))
        dt.Columns.Add("Ghi_chu", GetType(System.String))
        dt.Columns.Add("Truong_dh_tn", GetType(System.String))
        dt.Columns.Add("Dia_diem_thi", GetType(System.String))

        dt.Columns.Add("isMienThiNN", GetType(System.Boolean))
        dt.Columns.Add("Ngoai_ngu", GetType(System.String))

        dt.Columns.Add("Mon_thi_in1", GetType(System.String))
        dt.Columns.Add("Mon_thi_in3", GetType(System.String))
        dt.Columns.Add("Mon_thi_in2", GetType(System.String))

        dt.Columns.Add("Mon_thi1", GetType(System.Double))
        dt.Columns.Add("Mon_thi3", GetType(System.Double))
        dt.Columns.Add("Mon_thi2", GetType(System.Double))
        ' An empty view leaves a table with columns but no rows, and that table is still bound
        ' below.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To dvSub.Count - 1
                Dim row As Data.DataRow = dt.NewRow()

                row("Ma_ho_so") = "Số: " & dvSub.Item(i)("Ma_ho_so").ToString
                row("Ho_ten") = dvSub.Item(i)("Ho_ten").ToString

                ' An empty or null date gives just the label. Otherwise Format applies dd/MM/yyyy,
                ' so a date of 5 March 2001 becomes "Ngày sinh: 05/03/2001".
                If dvSub.Item(i)("Ngay_sinh").ToString <> "" Then
                    row("Ngay_sinh") = "Ngày sinh: " & Format(dvSub.Item(i)("Ngay_sinh"), "dd/MM/yyyy")
                Else
                    row("Ngay_sinh") = "Ngày sinh: "
                End If

                If dvSub.Item(i)("Ho_khau").ToString <> "" Then
                    ' The text is upper-cased before being passed to ConvertToUper_Firt.
                    row("Ho_khau") = "Hộ khẩu: " & ConvertToUper_Firt(dvSub.Item(i)("Ho_khau").ToString.ToUpper)
                Else
                    row("Ho_khau") = "Hộ khẩu: "
                End If
                If dvSub.Item(i)("Gioi_tinh").ToString <> "" Then
                    row("Gioi_tinh") = "Giới tính: " & dvSub.Item(i)("Gioi_tinh").ToString
                Else
                    row("Gioi_tinh") = "Giới tính: "
                End If

                If dvSub.Item(i)("Ten_chuyen_nganh").ToString <> "" Then
                    row("Du_thi_nganh") = dvSub.Item(i)("Ten_chuyen_nganh").ToString
                Else
                    row("Du_thi_nganh") = " "
                End If
                If dvSub.Item(i)("So_bao_danh").ToString <> "" Then
                    row("So_bao_danh") = dvSub.Item(i)("So_bao_danh").ToString
                Else
                    row("So_bao_danh") = " "
                End If

                ' Every row gets the same two captions that were passed to the constructor.
                row("Ghi_chu") = Ghi_chu
                row("Dia_diem_thi") = Dia_diem_thi

                ' The ToString check runs first because DBNull turns into "" there but would make
                ' CBool throw.
                If dvSub.Item(i)("isMienThiNN").ToString <> "" AndAlso CBool(dvSub.Item(i)("isMienThiNN")) Then
                    row("Ngoai_ngu") = "Miễn NN"
                Else
                    row("Ngoai_ngu") = ""
                End If
                ' The raw value is copied, so a null flag stays null in the new table.
                row("isMienThiNN") = dvSub.Item(i)("isMienThiNN")
                ' A null or non-numeric value leaves the Double cell as DBNull instead of failing
                ' the conversion. For example, "7.5" is stored, while "" is skipped.
                If IsNumeric(dvSub.Item(i)("Mon_thi1").ToString) Then row("Mon_thi1") = dvSub.Item(i)("Mon_thi1")
                If IsNumeric(dvSub.Item(i)("Mon_thi3").ToString) Then row("Mon_thi3") = dvSub.Item(i)("Mon_thi3")
                If IsNumeric(dvSub.Item(i)("Mon_thi2").ToString) Then row("Mon_thi2") = dvSub.Item(i)("Mon_thi2")

                row("Mon_thi_in1") = dvSub.Item(i)("Mon_thi_in1").ToString
                row("Mon_thi_in3") = dvSub.Item(i)("Mon_thi_in3").ToString
                row("Mon_thi_in2") = dvSub.Item(i)("Mon_thi_in2").ToString

                dt.Rows.Add(row)
            Next
        End If
        ' The subreport gets the same view both as its DataSource and through its own Binding
        ' method.
        rpt.DataSource = dt.DefaultView
        rpt.Binding(dt.DefaultView)
    End Sub
End Class
