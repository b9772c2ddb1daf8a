' Builds a printable candidate list whose rows show personal data, two subject columns and a total
' score. The constructor sets the title labels, uses a table copy of the view as the data source
' and writes a block footnote from the first row. It then stores the subject view and calls
' binding, which links each detail field to its column. Subject headings are fixed text taken from
' the subject view, while the detail band numbers the rows as it prints.
Imports DevExpress.XtraPrinting

Public Class rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang
    Dim count As Integer = 0
    Dim dvMon As DataView
    Public Sub New(ByVal dv As DataView, ByVal _dvMon As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        ' This call is required by the designer.
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de3.Text = Tieu_de3
        Me.Tieu_de4.Text = Tieu_de4
        ' ToTable copies the view's visible rows, in the view's sort order, into a new DataTable.
        Me.DataSource = dv.ToTable
        If (dv.Count > 0) Then
            ' With Khoi_thi "A" on the first row, the footnote reads "Cộng khối: A00". An empty
            ' view leaves the footnote as designed.
            Me.Ghi_chu1.Text = "Cộng khối: " & dv(0).Item("Khoi_thi").ToString & "00"
        End If


        ' dvMon must be assigned before binding runs, because binding reads dvMon.Count.
        dvMon = _dvMon
        binding()

    End Sub

    Public Sub binding()
        Me.Khoi_thi.DataBindings.Add("Text", Me.DataSource, "Khoi_thi")
        Me.Nhom_nganh.DataBindings.Add("Text", Me.DataSource, "Nhom_nganh")
        Me.Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Ho_khau.DataBindings.Add("Text", Me.DataSource, "Ho_khau")
        Me.Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Khu_vuc")
        ' Headings are set only when the subject view holds exactly one or two rows. Any other
        ' count leaves both headings unchanged.
        If dvMon.Count = 1 Then
            Me.Mon1.Text = dvMon.Item(0).Item("Ten_mon").ToString
        End If
        If dvMon.Count = 2 Then
            Me.Mon1.Text = dvMon.Item(0).Item("Ten_mon").ToString
            Me.Mon2.Text = dvMon.Item(1).Item("Ten_mon").ToString
        End If
        ' The "n2" format prints two decimals, so 17.5 shows as 17.50. The separators follow the
        ' current culture.
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Row number for TT; count is reset when the report starts building, so it runs 1, 2, 3
        ' across the whole report on every build.
        count = count + 1
        ' The Integer is implicitly converted to text for the label.
        Me.TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub
End Class
