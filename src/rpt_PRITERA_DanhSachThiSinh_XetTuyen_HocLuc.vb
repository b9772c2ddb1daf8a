''' <summary>
''' Lists applicants from a DataView in a DevExpress report, grouped by major code and numbered per
''' group. The constructor sets the two heading labels, copies the view into a table that becomes
''' the data source, binds each label to a column of that table, and then adds the Ma_nganh group
''' field. A counter field supplies each group header's number and is cleared when the report begins
''' printing.
''' </summary>
Public Class rpt_PRITERA_DanhSachThiSinh_XetTuyen_HocLuc
    Public Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, Tieu_de3 As String)
        ' This call is required by the designer.
        Me.InitializeComponent()
        Quyet_dinh.Text = Tieu_de3    ' Add any initialization after the InitializeComponent() call.
        Me.Tieu_de1.Text = Tieu_de1
        ' ToTable makes a new table holding the rows the view shows, in its sort order, so binding
        ' must run after this line to read the table from DataSource.
        Me.DataSource = dv.ToTable
        binding()
        Me.GroupHeader1.GroupFields.Add(New DevExpress.XtraReports.UI.GroupField("Ma_nganh"))
    End Sub
    Public Sub binding()
        Me.Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.CMTND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.Hanh_kiem_L12.DataBindings.Add("Text", Me.DataSource, "Hanh_kiem")
        Me.Hoc_luc_L12.DataBindings.Add("Text", Me.DataSource, "Hoc_luc")
        ' The n2 format gives two decimals, so a score of 8.5 prints as 8.50.
        Me.Diem_tong_ket_Lop12.DataBindings.Add("Text", Me.DataSource, "Diem", "{0:n2}")
        Me.Diem_khu_vuc.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_khuvuc", "{0:n2}")
        Me.Diem_uu_tien_doituong.DataBindings.Add("Text", Me.DataSource, "Diem_Uu_tien_doituong", "{0:n2}")
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Ten_truong_THPT.DataBindings.Add("Text", Me.DataSource, "Truong_THPT")
        Me.Dien_thoai_di_dong.DataBindings.Add("Text", Me.DataSource, "Dien_thoai_di_dong")
        Me.Group_ten_nganh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh_Group")
        Me.Nganh_tuyen_sinh.DataBindings.Add("Text", Me.DataSource, "Ten_nganh")
        Me.Ma_nganh.DataBindings.Add("Text", Me.DataSource, "Ma_nganh")

    End Sub

    Dim count As Integer = 0
    Dim mTA As Boolean = False
    ''' <summary>
    ''' The report's own BeforePrint fires before any group header prints.
    ''' </summary>
    Private Sub ResetGroupCount(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub
    Private Sub GroupHeader1_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles GroupHeader1.BeforePrint
        ' Heading numbers run (1), (2), ... per major in print order; count restarts with each document run.
        count += 1
        TT_G.Text = "(" & count.ToString & ")"
    End Sub
End Class
