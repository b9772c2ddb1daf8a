' Builds a printable list of applicants grouped by the Ten_nganh column, showing identity details,
' contact data and, for each of six choices, the programme code, cutoff score and achieved total.
' The constructor sets the header texts, copies the view into a table, binds every cell to that
' table and then adds the grouping. The BeforePrint handlers number the detail rows through the
' shared count field.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports ESSUtility

''' <summary>
''' Danh sách thí sinh cho xét tuyển theo học bạ
''' </summary>
Public Class rpt_ALTELOR_DanhSachThiSinh_TuyenSinh_XetHocBa_Full_CaDoTruot
    Dim count As Integer = 0
    Dim mTA As Boolean = False

    Public Sub New(ByVal dv As DataView, mTieu_de0 As String, Tieu_de1 As String)

        InitializeComponent()
        Tieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC MẪU"
        Tieu_de_ten_truong.Text = "PHÒNG QUẢN LÝ ĐÀO TẠO"

        Tieu_de0.Text = mTieu_de0
        Me.Tieu_de1.Text = Tieu_de1

        ' ToTable snapshots the view's filtered and sorted rows; binding must run after this line
        ' because each binding captures the current DataSource.
        DataSource = dv.ToTable
        binding()
        GroupHeader1.GroupFields.Add(New GroupField("Ten_nganh"))
    End Sub

    Sub binding()
        Ma_ho_so.DataBindings.Add("Text", DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' Dates print day first, so 9 July 2003 prints as 09/07/2003.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        CMTND.DataBindings.Add("Text", DataSource, "CMND")

        Ma_nganh1.DataBindings.Add("Text", DataSource, "Ma_nganh_1")
        ' The n2 format gives two decimals with group separators, so 18.5 prints as 18.50 in the
        ' current culture's number format.
        Diem_chuan1.DataBindings.Add("Text", DataSource, "Diem_chuan_NV1", "{0:n2}")
        Diem_dat1.DataBindings.Add("Text", DataSource, "Tong_diem_NV1", "{0:n2}")

        Ma_nganh_2.DataBindings.Add("Text", DataSource, "Ma_nganh_2")
        Diem_chuan2.DataBindings.Add("Text", DataSource, "Diem_chuan_NV2", "{0:n2}")
        Diem_dat2.DataBindings.Add("Text", DataSource, "Tong_diem_NV2", "{0:n2}")

        Ma_nganh_3.DataBindings.Add("Text", DataSource, "Ma_nganh_3")
        Diem_chuan3.DataBindings.Add("Text", DataSource, "Diem_chuan_NV3", "{0:n2}")
        Diem_dat3.DataBindings.Add("Text", DataSource, "Tong_diem_NV3", "{0:n2}")

        Ma_nganh_4.DataBindings.Add("Text", DataSource, "Ma_nganh_4")
        Diem_chuan4.DataBindings.Add("Text", DataSource, "Diem_chuan_NV4", "{0:n2}")
        Diem_dat4.DataBindings.Add("Text", DataSource, "Tong_diem_NV4", "{0:n2}")

        Ma_nganh_5.DataBindings.Add("Text", DataSource, "Ma_nganh_5")
        Diem_chuan5.DataBindings.Add("Text", DataSource, "Diem_chuan_NV5", "{0:n2}")
        Diem_dat5.DataBindings.Add("Text", DataSource, "Tong_diem_NV5", "{0:n2}")

        Ma_nganh_6.DataBindings.Add("Text", DataSource, "Ma_nganh_6")
        Diem_chuan6.DataBindings.Add("Text", DataSource, "Diem_chuan_NV6", "{0:n2}")
        Diem_dat6.DataBindings.Add("Text", DataSource, "Tong_diem_NV6", "{0:n2}")

        Dien_thoai.DataBindings.Add("Text", DataSource, "Dien_thoai_di_dong")
        Email.DataBindings.Add("Text", DataSource, "Email")
    End Sub


    Private Sub Report_BeforePrint(sender As Object, e As PrintEventArgs) Handles Me.BeforePrint
        ' Resetting here makes each new render of the report start numbering at 1 again.
        count = 0
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As PrintEventArgs) Handles Detail.BeforePrint
        ' The count field is not reset per group, so the row number keeps running across programme groups
        ' instead of restarting in each one.
        count = count + 1
        ' The Integer is converted implicitly to its string form.
        TT.Text = count
    End Sub
End Class
