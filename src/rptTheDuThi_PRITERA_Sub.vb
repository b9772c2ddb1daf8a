' Sets two report titles from the caller, then binds the report's controls to named fields of its
' DataSource, formatting the birth date and loading the photo from a URL field.
Imports DevExpress.XtraReports.UI

Public Class rptTheDuThi_PRITERA_Sub

    ''' <summary>
    ''' Call this after DataSource is assigned, because each binding takes Me.DataSource as it is at
    ''' this moment.
    ''' </summary>
    Public Sub Binding(Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "")
        Me.Title1.Text = Tieu_de1
        Me.Title2.Text = Tieu_de2

        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Prints dates day first, so 5 September 2001 appears as 05/09/2001.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.THPT.DataBindings.Add("Text", Me.DataSource, "Ten_truong12")
        Me.Uu_tien.DataBindings.Add("Text", Me.DataSource, "Uu_tien")
        Me.Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Khu_vuc")
        Me.Du_thi_nganh.DataBindings.Add("Text", Me.DataSource, "Du_thi_nganh")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.Ten_phong_thi.DataBindings.Add("Text", Me.DataSource, "Ten_phong_thi")

        Me.picAnh.DataBindings.Add("ImageUrl", Me.DataSource, "Url")
    End Sub
End Class
