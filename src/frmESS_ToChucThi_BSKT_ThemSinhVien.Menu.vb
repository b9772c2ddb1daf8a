Partial Public Class frmESS_ToChucThi_BSKT_ThemSinhVien

    ''' <summary>
    ''' The main window's entry: the user picks a BSKT class, which gives the course and the round;
    ''' the dialog opens for them with no candidate chosen before, and the saved ones are shown.
    ''' </summary>
    Public Shared Sub MoTuMenu()
        Dim dr As DataRow = ChonLopBSKT()
        If dr Is Nothing Then Exit Sub
        Using frm As New frmESS_ToChucThi_BSKT_ThemSinhVien(CInt(dr("ID_mon")), CInt(dr("ID_dot_tuyen")), Nothing)
            frm.ShowDialog()
            HienThiThiSinhDaChon(TryCast(frm.Tag, DataTable))
        End Using
    End Sub

End Class
