''' <summary>
''' Fills the left half of an exam admission card with a fixed title and candidate fields bound to
''' the report's DataSource columns.
''' </summary>
Public Class rptTheDuThi_TORSATRA_SDH_Sub_Left
    Public Sub Binding()
        The_du_thi_title.Text = "THẺ DỰ THI"
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        ' Birth date prints day/month/year, e.g. 5 March 1990 becomes 05/03/1990.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Gioi_tinh.DataBindings.Add("Text", DataSource, "Gioi_tinh")
        ' Birthplace reads the Ten_tinh column.
        Noi_sinh.DataBindings.Add("Text", DataSource, "Ten_tinh")
        Dia_diem_thi.DataBindings.Add("Text", DataSource, "Dia_diem_thi")
        Du_thi_nganh.DataBindings.Add("Text", DataSource, "Du_thi_nganh")
        So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        Ten_phong_thi.DataBindings.Add("Text", DataSource, "Ten_phong_thi")
    End Sub
End Class
