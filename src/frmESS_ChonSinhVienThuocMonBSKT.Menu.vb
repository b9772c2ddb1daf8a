Partial Public Class frmESS_ChonSinhVienThuocMonBSKT

    ''' <summary>
    ''' The main window's entry: the user picks a BSKT class; the dialog lists the candidates of its
    ''' round who take its course and are in no class of it yet, and the ticked ones are shown.
    ''' </summary>
    Public Shared Sub MoTuMenu()
        Dim dr As DataRow = ChonLopBSKT()
        If dr Is Nothing Then Exit Sub
        Using frm As New frmESS_ChonSinhVienThuocMonBSKT()
            frm.ShowDialog(CInt(dr("ID_dot_tuyen")), CInt(dr("ID_mon")), CInt(dr("ID_chuyen_nganh")), dr("Ten_mon").ToString, dr("Ten_lop_hp").ToString)
            HienThiThiSinhDaChon(frm.dt)
        End Using
    End Sub

End Class
