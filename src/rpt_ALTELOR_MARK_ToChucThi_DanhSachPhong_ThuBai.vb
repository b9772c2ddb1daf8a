''' <summary>
''' Prints a report whose header labels are filled from the constructor's text arguments and whose
''' detail fields are bound to a table copied from the given view. The constructor sets mTA before
''' calling binding, which reads it to decide whether Ghi_chu is bound. Each detail band shows a
''' running number from count, which the report's BeforePrint resets.
''' </summary>
Public Class rpt_ALTELOR_MARK_ToChucThi_DanhSachPhong_ThuBai
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    Public Sub New(ByVal dv As DataView,
               Optional ByVal Tieu_de1 As String = "",
               Optional ByVal Tieu_de2 As String = "",
               Optional ByVal Tieu_de3 As String = "",
               Optional ByVal Tieu_de4 As String = "",
               Optional ByVal Tieu_de5 As String = "",
               Optional ByVal Tieu_de6 As String = "",
               Optional ByVal Tieu_de7 As String = "",
               Optional ByVal TA As Boolean = False)
        InitializeComponent()

        Me.Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1
        Me.Phong_thi.Text = Tieu_de2
        Me.Mon_thi.Text = Tieu_de3
        Me.Nganh_thi.Text = Tieu_de4
        Me.Ngay_thi.Text = Tieu_de5
        ' ToTable copies the view's current rows, in its sort and filter, into a new DataTable, so
        ' later changes to the view don't reach the report.
        Me.DataSource = dv.ToTable
        mTA = TA
        binding()
    End Sub
    Sub binding()
        Me.Ho_dem.DataBindings.Add("Text", DataSource, "Ho_ten")
        Me.So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        Me.Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        ' When TA is False, Ghi_chu stays unbound, so the source table doesn't need that column.
        If mTA = True Then Me.Ghi_chu.DataBindings.Add("Text", DataSource, "Ghi_chu")
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' count is reset when the report starts building its document, so each run numbers from one.
        count = count + 1
        Me.TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub
End Class
