''' <summary>
''' Fills one side of an exam entry card: header text comes from global values and the current year,
''' and each other label is bound to a same-named field of the DataSource set when Binding is
''' called.
''' </summary>
Public Class rptTheDuThi_TORSATRA_Sub_Left
    Public Sub Binding()
        Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        ' The year comes from the clock at binding time, not from the candidate's data.
        The_du_thi_title.Text = "THẺ DỰ THI " & Now.Year.ToString

        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' The format string shows the birth date as day/month/year, so a date of 5 March 2004
        ' prints as 05/03/2004.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")

        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        Khu_vuc.DataBindings.Add("Text", DataSource, "Khu_vuc")

        Ho_khau.DataBindings.Add("Text", DataSource, "Ho_khau")
        Du_thi_nganh.DataBindings.Add("Text", DataSource, "Du_thi_nganh")

        So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        Ten_phong_thi.DataBindings.Add("Text", DataSource, "Ten_phong_thi")
    End Sub

End Class
