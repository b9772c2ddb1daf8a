' Builds a DevExpress report of admission statistics per program from a DataView, filling the
' header labels, binding detail cells to table columns, and numbering rows with a counter.
Imports System.Drawing.Printing
Imports DevExpress.Utils

Public Class rpt_ALTELOR_ThongKe_TuyenSinh_XetHocBa

    Sub New(ByVal dv As DataView, Optional Tieu_de1 As String = "")

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Tieu_de_ten_bo.Text = "VIỆN BÌNH MINH"
        Tieu_de_ten_truong.Text = "PHÒNG QUẢN LÝ ĐÀO TẠO"
        Me.Tieu_de1.Text = Tieu_de1
        ' This must run before binding(), because each binding reads the table from Me.DataSource.
        Me.DataSource = dv.ToTable()
        binding()
    End Sub
    Sub binding()
        Me.Ten_nganh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
        Me.Ma_nganh.DataBindings.Add("Text", Me.DataSource, "Ma_nganh")
        Me.Chi_tieu.DataBindings.Add("Text", Me.DataSource, "Chi_tieu")
        Me.So_thi_sinh_trung_tuyen.DataBindings.Add("Text", Me.DataSource, "So_thi_sinh_trung_tuyen")
        ' Shows two decimals, so a score of 18.5 prints as 18.50.
        Me.Diem_chuan.DataBindings.Add("Text", Me.DataSource, "Diem_chuan", "{0:n2}")
    End Sub

    Dim count As Integer = 0
    Private Sub Report_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Resetting here makes each new print run start numbering at 1.
        count = 0
    End Sub
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Each detail row increments the counter, so the third row shows 3.
        count += 1
        Me.TT.Text = count
    End Sub

    Dim mTA As Boolean = False
    
End Class
