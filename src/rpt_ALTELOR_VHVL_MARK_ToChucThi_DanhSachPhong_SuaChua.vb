''' <summary>
''' Shows the rows of a DataView as a report: the constructor sets two heading texts, makes the
''' view's table the data source and binds four fields to it, while a counter numbers each printed
''' detail row.
''' </summary>
Public Class rpt_ALTELOR_VHVL_MARK_ToChucThi_DanhSachPhong_SuaChua

    Private count As Integer = 0
    Dim mTA As Boolean = False

    Public Sub New(dv As DataView, Optional Tieu_de1 As String = "", Optional Tieu_de2 As String = "", Optional Tieu_de3 As String = "", Optional Tieu_de4 As String = "", Optional Tieu_de5 As String = "", Optional Tieu_de6 As String = "", Optional Tieu_de7 As String = "", Optional TA As Boolean = False)

        Me.InitializeComponent()

        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2

        ' This must come before binding(), which binds its controls to Me.DataSource.
        Me.DataSource = dv.ToTable

        Me.mTA = TA

        binding()

    End Sub
    Public Sub binding()

        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.Uu_tien.DataBindings.Add("Text", Me.DataSource, "Uu_tien")
        Me.Ma_kv.DataBindings.Add("Text", Me.DataSource, "Ma_kv")

    End Sub
    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint

        count = count + 1
        Me.TT.Text = count

    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Restarts the numbering so that each report run begins again at 1.
        count = 0
    End Sub

End Class
