' Fills a DevExpress report's header labels from global titles and the constructor's strings, then
' binds each detail row's name, candidate number, birth date and gender fields to a table copied
' from the given view. A shared counter, zeroed when the report starts printing and incremented
' per detail row, writes a running sequence number into each row.
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Public Class rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_SuaChua
    Sub New(dv As DataView,
            Optional Tieu_de1 As String = "",
            Optional Tieu_de2 As String = "",
            Optional Tieu_de3 As String = "",
            Optional Tieu_de4 As String = "",
            Optional Tieu_de5 As String = "",
            Optional Tieu_de6 As String = "",
            Optional Tieu_de7 As String = "",
            Optional TA As Boolean = False)
        InitializeComponent()
        Tieu_de_ten_bo.Text = mdlCommon.gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = mdlCommon.gTieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1
        Phong_thi.Text = Tieu_de2
        Mon_thi.Text = Tieu_de3
        Nganh_thi.Text = Tieu_de4
        Ngay_thi.Text = Tieu_de5
        Tong_thi_sinh.Text = Tieu_de6

        ' ToTable copies the view's filtered, sorted rows into a new table, and binding() must run
        ' after this so its bindings reference that table.
        Me.DataSource = dv.ToTable
        mTA = TA
        binding()
    End Sub
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    Sub binding()
        Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")

        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
    End Sub


    Private Sub Detail_BeforePrint(sender As Object, e As PrintEventArgs) Handles Detail.BeforePrint
        ' The third detail row printed shows 3.
        count = count + 1
        TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        ' Reset here so printing the report again restarts numbering at 1 instead of continuing
        ' from the previous run.
        count = 0
    End Sub
End Class
