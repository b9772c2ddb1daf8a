' Binds report controls to DataSource fields; Binding must run after DataSource is assigned,
' because it reads DataSource at call time.
Imports DevExpress.XtraReports.UI
Public Class rpt_ALTELOR_PhieuAnhDuThi_Sub
    Public Sub Binding()
        ' Dates display as two-digit day, two-digit month, then four-digit year.
        Ngay_sinh.DataBindings.Add("Text", DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        So_bao_danh.DataBindings.Add("Text", DataSource, "So_bao_danh")
        Ho_ten.DataBindings.Add("Text", DataSource, "Ho_ten")
        CMND.DataBindings.Add("Text", DataSource, "CMND")
        ' The picture loads from the address in the Url field.
        picAnh.DataBindings.Add("ImageUrl", DataSource, "Url")
    End Sub

End Class
