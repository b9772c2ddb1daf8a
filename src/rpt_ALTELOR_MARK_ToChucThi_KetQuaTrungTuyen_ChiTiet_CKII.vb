''' <summary>
''' Admitted candidates of the specialist level II (CKII), detailed list; the decision line is the caller's Tieu_de2.
''' Built by frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen with the candidates' view,
''' the subject view and its title lines; the layout, bindings and subject columns are those of
''' rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet.
''' </summary>
Public Class rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet_CKII
    Inherits rpt_ALTELOR_MARK_ToChucThi_KetQuaTrungTuyen_ChiTiet

    Public Sub New(ByVal dv As DataView, ByVal _dvMon As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        MyBase.New(dv, _dvMon, Tieu_de1, Tieu_de2, Tieu_de3, Tieu_de4, Tieu_de5, Tieu_de6, Tieu_de7)
        Me.Tieu_de2.Text = Tieu_de2
    End Sub
End Class
