''' <summary>
''' Fills an exam-notice report section: fixed header texts go in first, and the title takes the
''' current year from the system clock at the moment of binding. Each data label's Text is then
''' bound to the field of the same name in the report's DataSource, with the birth date shown as
''' day/month/year. Me.DataSource is read when Binding runs, so it must be assigned beforehand.
''' </summary>
Public Class rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left
    Public Sub Binding(Optional ByVal Tieu_de As String = "", Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "")
        Tieu_de_ten_bo.Text = "UBND TỈNH HÒA AN"
        Tieu_de_ten_truong.Text = "TRƯỜNG ĐẠI HỌC AN BÌNH"
        The_du_thi_title.Text = "GIẤY BÁO THI " + DateTime.Now.Year.ToString()
        Ma_ho_so.DataBindings.Add("Text", Me.DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Gioi_tinh.DataBindings.Add("Text", Me.DataSource, "Gioi_tinh")
        Khu_vuc.DataBindings.Add("Text", Me.DataSource, "Khu_vuc")
        Du_thi_nganh.DataBindings.Add("Text", Me.DataSource, "Du_thi_nganh")
        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Ten_phong_thi.DataBindings.Add("Text", Me.DataSource, "Ten_phong_thi")
        Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")
        Truong_dh_tn.DataBindings.Add("Text", Me.DataSource, "Truong_dh_tn")
        Ngoai_ngu.DataBindings.Add("Text", Me.DataSource, "Ngoai_ngu")
    End Sub
End Class
