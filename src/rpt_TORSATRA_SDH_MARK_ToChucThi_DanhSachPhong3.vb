' Builds a DevExpress report that lists the candidates of one exam room. The constructor fills the
' header labels, copies the view into a table used as the data source, and binds the detail cells
' to its columns. Two BeforePrint handlers number the rows: one resets a shared counter for each
' report print, and the other increments it for each detail row.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Public Class rpt_TORSATRA_SDH_MARK_ToChucThi_DanhSachPhong3
    Dim count As Integer = 0
    Dim mTA As Boolean = False
    Public Sub New(ByVal dv As DataView, ByVal Tieu_de1 As String, ByVal PhongThi As String, ByVal DiaDiem As String, mMon_thi As String, mNgay_thi As String, Sy_so As Integer, bTA As Boolean, ByVal info_Nganh As String)
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Me.Phong_thi.Text = PhongThi
        Me.Dia_diem_thi.Text = DiaDiem
        Me.info_Nganh.Text = info_Nganh
        Me.So_thi_sinh.Text = Sy_so
        ' This must be set before binding() runs, because binding reads mTA to decide whether to
        ' bind the Ghi_chu column.
        mTA = bTA
        Me.DataSource = dv.ToTable
        Me.binding()
    End Sub

    Sub binding()
        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        ' The format string renders the date as day/month/year, e.g. 05/03/1990.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Chuyen_nganh.DataBindings.Add("Text", Me.DataSource, "Chuyen_nganh")
        If mTA Then
            Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        End If


    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' The counter is incremented before it is shown, so the first row displays 1.
        count += 1
        TT.Text = count
    End Sub

    Private Sub Report_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Resetting here restarts the numbering at 1 when the report is printed again.
        count = 0
    End Sub
End Class
