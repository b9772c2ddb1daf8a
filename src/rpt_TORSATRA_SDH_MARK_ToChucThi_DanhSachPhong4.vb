''' <summary>
''' Builds a report listing the candidates in one exam room from a DataView. The constructor fills
''' the header labels, sets a table built from the view as the data source, then binds the detail
''' fields to its columns. mTA must be set before binding runs, because Ghi_chu is bound only when
''' it is True. Each detail row shows a running number in TT.
''' </summary>
Public Class rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong4
    Dim count As Integer = 0

    Dim mTA As Boolean = False
    Public Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, ByVal PhongThi As String, ByVal DiaDiem As String, ByVal mMon_thi As String,
                   ByVal mNgay_thi As String, ByVal Sy_so As Integer, ByVal bTA As Boolean)
        MyBase.New()
        InitializeComponent()

        Me.Tieu_de1.Text = Tieu_de1
        Me.Phong_thi.Text = PhongThi
        Me.Dia_diem_thi.Text = DiaDiem
        Me.So_thi_sinh.Text = Sy_so


        mTA = bTA

        ' ToTable builds a new table from the view's current filter and sort order.
        Me.DataSource = dv.ToTable
        Call binding()
    End Sub


    Sub binding()
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        ' A birth date of 5 March 1990 prints as 05/03/1990.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")

        If mTA = True Then
            Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        End If

    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Reset only when a run starts, so row numbers continue across pages.
        count += 1
        ' The first row gets 1, because the report-level handler resets count to 0.
        Me.TT.Text = count
    End Sub
End Class
