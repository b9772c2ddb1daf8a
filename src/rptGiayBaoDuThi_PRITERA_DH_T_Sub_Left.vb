''' <summary>
''' One exam notice of rptGiayBaoDuThi_PRITERA_DH_T: the parent fills DataSource with one row of
''' display strings per candidate and calls Binding with its three heading texts. The layout is
''' the graduate notice's (rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left), whose parent builds the same
''' columns; a non-empty heading text replaces the matching heading line.
''' </summary>
Public Class rptGiayBaoDuThi_PRITERA_DH_T_Sub_Left
    Inherits rptGiayBaoDuThi_TORSATRA_SDH_Sub_Left

    Public Overloads Sub Binding(ByVal Tieu_de1 As String, ByVal Tieu_de2 As String, ByVal Tieu_de3 As String)
        MyBase.Binding(Tieu_de1, Tieu_de2, Tieu_de3)
        If Tieu_de1 <> "" Then Tieu_de_ten_bo.Text = Tieu_de1
        If Tieu_de2 <> "" Then Tieu_de_ten_truong.Text = Tieu_de2
        If Tieu_de3 <> "" Then The_du_thi_title.Text = Tieu_de3
    End Sub
End Class
