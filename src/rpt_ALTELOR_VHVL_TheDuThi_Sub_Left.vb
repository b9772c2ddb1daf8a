' Fills one part of a candidate's admission card: a fixed heading carrying the current year, plus
' text and image controls bound to columns of the report's data source.
Imports System.Drawing.Printing

Public Class rpt_ALTELOR_VHVL_TheDuThi_Sub_Left
    ''' <summary>
    ''' Reads Me.DataSource when each binding is added, so the data source must be assigned before
    ''' this is called.
    ''' </summary>
    Public Sub Binding()
        Ma_sv.Text = "TM.HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC NĂM " & DateTime.Now.Year()

        Tieu_de1.DataBindings.Add("Text", Me.DataSource, "Tieu_de1")
        He_dao_tao.DataBindings.Add("Text", Me.DataSource, "Tieu_de2")
        Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")


        ' Noi_sinh shows the Ho_khau column, not a column of its own name.
        Noi_sinh.DataBindings.Add("Text", Me.DataSource, "Ho_khau")

        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' The value is shown day first; a date of 5 March 2001 appears as 05/03/2001.
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Khu_vuc")
        Doi_tuong.DataBindings.Add("Text", Me.DataSource, "Uu_tien")
        Du_thi_nganh.DataBindings.Add("Text", Me.DataSource, "Du_thi_nganh")
        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Ten_phong_thi.DataBindings.Add("Text", Me.DataSource, "Ten_phong_thi")


        ' The photo and signature controls are bound through ImageUrl, so these columns supply
        ' locations to load images from.
        picAnh.DataBindings.Add("ImageUrl", Me.DataSource, "Url")
        picChuKy.DataBindings.Add("ImageUrl", Me.DataSource, "filePath_ChuKySo")

    End Sub
End Class
