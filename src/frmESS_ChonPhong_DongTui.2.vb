Imports ESS.Bussines

Partial Public Class frmESS_ChonPhong_DongTui

    ''' <summary>
    ''' The main window's entry: asks which organised subject exam (when there are several) and opens
    ''' the dialog with that exam's rooms.
    ''' </summary>
    Public Shared Sub MoVoiPhongThi_MonThi()
        Dim obj As New DanhSachThiSinh_Bussines
        Dim dt As DataTable = obj.Load_DanhSachToChucThi()
        If dt.Rows.Count = 0 Then
            Thongbao("Chưa có môn thi nào được tổ chức thi.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Dim ID_thi_TS As Integer = dt.Rows(0)("ID_thi_TS")
        If dt.Rows.Count > 1 Then
            Dim lst As New List(Of String)
            For Each dr As DataRow In dt.Rows
                lst.Add(dr("ID_thi_TS").ToString & ": " & dr("Ten").ToString)
            Next
            Dim sChon As String = InputBox("Nhập mã môn thi:" & vbCrLf & String.Join(vbCrLf, lst), "Nhập số lượng", ID_thi_TS.ToString)
            If sChon = "" Then Exit Sub
            If Not IsNumeric(sChon) OrElse dt.Select("ID_thi_TS=" & CInt(sChon)).Length = 0 Then
                Thongbao("Mã môn thi không đúng.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ID_thi_TS = CInt(sChon)
        End If
        Using frm As New frmESS_ChonPhong_DongTui(obj.Load_DanhSachPhongThi_ToChucThi(ID_thi_TS))
            frm.ShowDialog()
        End Using
    End Sub

End Class
