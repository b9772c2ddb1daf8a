''' <summary>
''' Prints a numbered candidate list from a DataView, binding its columns to the detail controls and
''' filling the header fields from three of the title arguments. The counter is reset before each
''' report print and raised before each detail band, so numbering restarts at 1 on every print.
''' </summary>
Public Class rpt_ALTELOR_VHVL_MARK_ToChucThi_DanhSachPhong_ThuBai
    Dim count As Integer = 0
    Dim mTA As Boolean = False

    Sub New(ByVal dv As DataView, Optional Tieu_de1 As String = "", Optional Tieu_de2 As String = "", Optional Tieu_de3 As String = "", Optional Tieu_de4 As String = "", Optional Tieu_de5 As String = "", Optional Tieu_de6 As String = "", Optional Tieu_de7 As String = "", Optional TA As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.Tieu_de1.Text = Tieu_de1
        Me.Mon_thi.Text = Tieu_de3
        Me.Ngay_thi.Text = Tieu_de5
        ' ToTable copies the view's filtered and sorted rows, and binding reads DataSource, so it
        ' must run after this.
        Me.DataSource = dv.ToTable()
        mTA = TA
        binding()
    End Sub

    Sub binding()

        Me.Ho_dem.DataBindings.Add("Text", DataSource, "Ho_ten")
        Me.So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        ' Day comes first, so the third of May 2001 shows as 03/05/2001.
        Me.Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        Me.Chuyen_nganh.DataBindings.Add("Text", DataSource, "Chuyen_nganh")

    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count = count + 1
        ' The first detail row shows 1.
        TT.Text = count

    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

End Class
