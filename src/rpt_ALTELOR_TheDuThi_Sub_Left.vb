' Fills one side of an exam admission card by setting fixed header texts, then binding each label
' and both pictures to fields of the report's DataSource. Call Binding only after DataSource is
' assigned, because each Add receives the DataSource object held at that moment.
Imports DevExpress.XtraReports.UI
Public Class rpt_ALTELOR_TheDuThi_Sub_Left

    Public Sub Binding()
        Tieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC MẪU"
        Tieu_de_ten_truong.Text = "HĐTS HỆ ĐẠI HỌC CHÍNH QUY 2021"
        The_du_thi_title.Text = "THẺ DỰ THI"
        Ma_ho_so.DataBindings.Add("Text", DataSource, "Ma_ho_so")
        Noi_sinh.DataBindings.Add("Text", DataSource, "Ho_khau")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' The format string writes the date as day/month/year, so 5 March 2003 prints as
        ' 05/03/2003.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        Khu_vuc.DataBindings.Add("Text", DataSource, "Khu_vuc")
        Doi_tuong.DataBindings.Add("Text", DataSource, "Uu_tien")
        Du_thi_nganh.DataBindings.Add("Text", DataSource, "Du_thi_nganh")
        So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        Ten_phong_thi.DataBindings.Add("Text", DataSource, "Ten_phong_thi")
        ' Both pictures take their image location from a data field rather than from stored image
        ' data.
        picAnh.DataBindings.Add("ImageUrl", DataSource, "Url")

        picChuKy.DataBindings.Add("ImageUrl", DataSource, "filePath_ChuKySo")
    End Sub
End Class
