' A DevExpress report that lists the candidates of one exam room. The constructor fills the header
' labels, copies the view into a table used as the data source, and binds the detail cells to its
' columns. Print events number the rows.
Imports DevExpress.XtraReports.UI
Public Class rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong1
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    ''' <summary>
    ''' bTA must be stored in mTA before binding() runs, because it decides whether the Ghi_chu cell
    ''' is bound.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, ByVal PhongThi As String, ByVal DiaDiem As String, ByVal mMon_thi As String, ByVal mNgay_thi As String, ByVal Sy_so As Integer, bTA As Boolean, info_Nganh As String)
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Phong_thi.Text = PhongThi
        Dia_diem_thi.Text = DiaDiem
        Mon_thi.Text = mMon_thi
        Ngay_thi.Text = mNgay_thi
        So_thi_sinh.Text = CStr(Sy_so)
        Me.info_Nganh.Text = "Ngành dự thi: " & info_Nganh
        mTA = bTA
        Me.DataSource = dv.ToTable
        binding()
    End Sub
    Sub binding()
        Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        ' Dates print as day/month/year, so 5 March 2001 shows as 05/03/2001.
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Ten_tinh.DataBindings.Add("Text", Me.DataSource, "Ten_tinh")
        Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        ' Ghi_chu is read from the data only when bTA was True.
        If mTA = True Then
            Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        End If
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' count is reset when the report starts building its document, so each build numbers
        ' from 1.
        count += 1
        TT.Text = CStr(count)
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' This runs on the whole report before its detail rows, so after it the first row shows 1
        ' and the third shows 3.
        count = 0
    End Sub
End Class
