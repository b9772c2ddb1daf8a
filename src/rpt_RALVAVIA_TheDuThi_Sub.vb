' Fills the report's heading labels from global title values and a fixed caption, then binds each
' candidate label's Text to a same-named field of DataSource.
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Public Class rpt_RALVAVIA_TheDuThi_Sub
    Public Sub Binding()
        Me.Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Me.Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        Me.The_du_thi_title.Text = "THẺ DỰ THI"
        ' Run this only after DataSource is set, because each Add captures the DataSource current
        ' at call time.
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        ' Formats as day/month/year, e.g. 5 March 2001 prints 05/03/2001.
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Me.Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Khu_vuc")
        Me.Du_thi_nganh.DataBindings.Add("Text", Me.DataSource, "Du_thi_nganh")
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.Ten_phong_thi.DataBindings.Add("Text", Me.DataSource, "Ten_phong_thi")

    End Sub

End Class
