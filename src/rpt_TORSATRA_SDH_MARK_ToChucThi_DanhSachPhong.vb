''' <summary>
''' Builds a printable roster for one exam room. The constructor fills the header labels from its
''' arguments and takes a table copy of the given view as the data source. It then binds the detail
''' fields to that source, with the note column bound only when the flag is set. A counter numbers
''' each printed row and is zeroed whenever report printing begins.
''' </summary>
Public Class rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong

    Private count As Integer = 0
    Private mTA As Boolean = False
    Public Sub New(ByVal dv As DataView, Tieu_de1 As String, PhongThi As String, DiaDiem As String, mMon_thi As String, mNgay_thi As String, Sy_so As Integer, bTA As Boolean, info_Nganh As String)

        ' This call is required by the designer.
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Phong_thi.Text = PhongThi
        Dia_diem_thi.Text = DiaDiem
        Mon_thi.Text = mMon_thi
        Ngay_thi.Text = mNgay_thi
        So_thi_sinh.Text = Sy_so
        Me.info_Nganh.Text = info_Nganh
        ' Must be set before binding runs, because binding reads it to decide on the note column.
        mTA = bTA
        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = dv.ToTable()
        ' Must follow the DataSource assignment, since every binding points at Me.DataSource.
        Call binding()
    End Sub
    Public Sub binding()
        '---PHẦN CHI TIẾT --------
        Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        ' The pattern prints a birth date as day/month/year, for example 05/03/1998.
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Ten_tinh.DataBindings.Add("Text", Me.DataSource, "Ten_tinh")
        Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        ' When the flag is off, Ghi_chu stays unbound and keeps its designer text.
        If mTA = True Then
            Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")

        End If

    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' Count lives on the instance and is reset each time the report starts generating its document.
        count = count + 1
        ' Rows are numbered in data-source order, so the third detail row shows 3.
        TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

End Class
