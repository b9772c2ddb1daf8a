' Builds a DevExpress report of admission exam results, with one score column for each subject in
' a second DataView. The constructor fills the heading labels and sets a table copy of the main
' view as DataSource. It then stores the subject view and calls binding, which binds the fixed
' fields and adds a header label and a score label for each subject. A counter that is reset
' before the report prints and raised for each detail row gives the row numbers shown in TT.
Imports System.Data.OleDb
Imports ESS.Objects
Imports ESS.Utility
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports ESS.DataAccess

Public Class rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh1
    ''' <summary>
    ''' Running row number written to TT, reset in Report_BeforePrint and raised in
    ''' Detail_BeforePrint.
    ''' </summary>
    Dim count As Integer = 0

    Public Sub New(ByVal dv As DataView, ByVal _dvMon As DataView,  Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", _
                   Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", _
                    Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()
        Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1

        Me.Tieu_de4.Text = Tieu_de4

        Tieu_de_ngay_ky.Text = GetReportDate_Empty()
        Me.DataSource = dv.ToTable

        ' binding reads both DataSource and dvMon, so both must be set before the call that
        ' follows.
        dvMon = _dvMon
        binding()
    End Sub
    ''' <summary>
    ''' Each row must supply Ten_mon for the header text and ID_mon for the bound column name.
    ''' </summary>
    Dim dvMon As DataView
    Sub binding()
        Ho_dem.DataBindings.Add("Text", DataSource, "Ho_dem")
        Ten.DataBindings.Add("Text", DataSource, "Ten")

        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        Ngay_sinh_NS.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Dan_toc.DataBindings.Add("Text", DataSource, "Dan_toc")
        SBD.DataBindings.Add("Text", DataSource, "So_bao_danh")

        Ten_doi_tuong.DataBindings.Add("Text", DataSource, "Ten_doi_tuong")
        Ten_doi_tuong_NN.DataBindings.Add("Text", DataSource, "Khu_vuc")

        Diem_uu_tien.DataBindings.Add("Text", DataSource, "Diem_uu_tien", "{0:n2}")
        Diem_khu_vuc.DataBindings.Add("Text", DataSource, "Diem_khu_vuc", "{0:n2}")
        Tong_diem.DataBindings.Add("Text", DataSource, "Tong_diem", "{0:n2}")


        ' When dvMon is Nothing no subject columns are added; when it is empty both loops run zero
        ' times.
        If Not dvMon Is Nothing Then
            Dim m, n As Integer
            n = dvMon.Count - 1
            m = 0
            ' Splits HeadLabel evenly, for example 600 wide with 3 subjects gives 200 each at x =
            ' 0, 200, 400; Point takes integers, so positions are rounded.
            Dim width As Double = HeadLabel.WidthF / (n + 1)
            For i As Integer = 0 To dvMon.Count - 1
                m = m + 1
                Dim xr_label As New XRLabel
                xr_label.Text = "Điểm môn " & dvMon(i).Row.Item("Ten_mon").ToString
                xr_label.WidthF = width
                xr_label.HeightF = HeadLabel.HeightF
                Dim Location As New Point((m - 1) * width, 0)
                xr_label.LocationF = Location
                xr_label.TextAlignment = TextAlignment.MiddleCenter
                xr_label.BackColor = Color.LightGray
                xr_label.Borders = BorderSide.Right
                HeadLabel.Controls.Add(xr_label)
                ' Only the rightmost column, where m - 1 equals n, loses its right border.
                If m - 1 = n Then xr_label.Borders = DevExpress.XtraPrinting.BorderSide.None
                xr_label.Angle = 0
            Next
            Dim w As Double = DataRow.WidthF / (n + 1)
            m = 0
            For i As Integer = 0 To dvMon.Count - 1
                m = m + 1
                Dim xr_label As New XRLabel
                xr_label.WidthF = w
                xr_label.HeightF = DataRow.HeightF

                Dim Location As New Point((m - 1) * w, 0)
                xr_label.LocationF = Location
                xr_label.Borders = BorderSide.Right
                If m - 1 = n Then xr_label.Borders = DevExpress.XtraPrinting.BorderSide.None
                ' The column name is built from ID_mon, so ID_mon 5 binds to Mon_thi5, which the
                ' main table must contain.
                xr_label.DataBindings.Add("Text", DataSource, "Mon_thi" & dvMon(i).Row.Item("ID_mon"), "{0:n2}")

                xr_label.TextAlignment = TextAlignment.MiddleCenter

                DataRow.Controls.Add(xr_label)
            Next
        End If

    End Sub
    Private Sub Report_BeforePrint(sender As Object, e As Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Restarts numbering at 1 each time the report prints.
        count = 0
    End Sub
    Private Sub Detail_BeforePrint(sender As Object, e As Printing.PrintEventArgs) Handles Detail.BeforePrint
        count = count + 1
        TT.Text = count

    End Sub
End Class
