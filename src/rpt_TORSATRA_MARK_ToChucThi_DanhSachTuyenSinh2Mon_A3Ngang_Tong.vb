Imports DevExpress.XtraReports.UI
Public Class rpt_TORSATRA_MARK_ToChucThi_DanhSachTuyenSinh2Mon_A3Ngang_Tong
    Dim count As Integer = 0
    Dim dvMon As DataView
    Public Sub New(dv As DataView, _dvMon As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Date: 11/30/2009
        'purpose: ghi danh sach thi sinh ra report

        ' Add any initialization after the InitializeComponent() call.  
        ' Biding gia tri truyen vao
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de4.Text = Tieu_de4

        Me.DataSource = dv.ToTable
        dvMon = _dvMon
        If dv.Count > 0 Then
            ' Takes the block from the first row only; a block "A" shows "Cộng khối: A00". An
            ' empty view keeps the designer text.
            Ghi_chu1.Text = "Cộng khối: " + dv.Item(0)("Khoi_thi").ToString & "00"
        End If
        ' Must follow the DataSource assignment, since binding reads Me.DataSource.
        binding()
    End Sub
    Sub binding()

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
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")

    End Sub
   
    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count += 1
        ' count is reset when the report starts building, so rows number 1, 2, 3 in print
        ' order on every render of this instance.
        TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

End Class
