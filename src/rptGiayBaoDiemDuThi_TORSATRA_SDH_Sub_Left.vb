''' <summary>
''' Fills a score-report section by setting fixed heading texts and binding each candidate field and
''' the three scores by column name to the report's DataSource.
''' </summary>
Public Class rptGiayBaoDiemDuThi_TORSATRA_SDH_Sub_Left

    Sub Binding(ByVal dv As DataView)
        Tieu_de_ten_bo.Text = "CƠ QUAN CHỦ QUẢN"
        Tieu_de_ten_truong.Text = "HỌC VIỆN SAO MAI"
        ' The year comes from the clock when Binding runs, not from the data.
        The_du_thi_title.Text = "PHIẾU BÁO ĐIỂM THI CAO HỌC NĂM " + DateTime.Now.Year.ToString()
        Ma_ho_so.DataBindings.Add("Text", DataSource, "Ma_ho_so")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Du_thi_nganh.DataBindings.Add("Text", DataSource, "Du_thi_nganh")
        So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        ' n2 shows two decimals, so 7.5 prints as 7.50 in the current culture's format.
        Toan.DataBindings.Add("Text", DataSource, "Mon_thi1", "{0:n2}")
        Chu_chot.DataBindings.Add("Text", DataSource, "Mon_thi2", "{0:n2}")
        Ngoai_ngu.DataBindings.Add("Text", DataSource, "Ngoai_ngu")
        Tieng_anh.DataBindings.Add("Text", DataSource, "Mon_thi3", "{0:n2}")

    End Sub
End Class
