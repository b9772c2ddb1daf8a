' A modal picker form lists candidates of an enrollment round who have not yet studied a given
' subject, lets the user tick rows, and hands the ticked rows back through the public dt table.
' Callers open it through the ShowDialog overload, which stores the round, subject, specialization
' and names that the Load handler then reads to fill and caption the grid. One checkbox narrows
' the list to the same specialization with a DataView row filter, and another ticks or unticks
' every visible row.
Imports ESS.Bussines

Public Class frmESS_ChonSinhVienThuocMonBSKT
    Dim mID_dot_tuyen As Integer
    Dim mID_mon As Integer
    Dim mTen_mon As String
    Dim mTen_lop As String
    Dim mID_chuyen_nganh As Integer
    ''' <summary>
    ''' Stays Nothing unless the add button finishes, so the caller can tell a confirmed selection
    ''' from a plain close.
    ''' </summary>
    Public dt As DataTable

    Private Sub chkChon_CheckedChanged(sender As Object, e As EventArgs) Handles chkChon.CheckedChanged
        Try
            Dim dv As DataView = mdlCommon.GetFilteredDataView(grcDanhSach)
            For i As Integer = 0 To dv.Count - 1
                ' Only rows in the grid's filtered view are changed; rows hidden by a filter keep
                ' their Chon value.
                dv(i)("Chon") = chkChon.Checked
            Next
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub chkDungNganh_CheckedChanged(sender As Object, e As EventArgs) Handles chkDungNganh.CheckedChanged
        Try
            Dim dv As DataView = grvDanhSach.DataSource
            If chkDungNganh.Checked Then
                dv.RowFilter = "ID_chuyen_nganh = " & mID_chuyen_nganh
            Else
                ' "1=1" matches every row, which in effect clears the specialization filter.
                dv.RowFilter = "1=1"
            End If
            grcDanhSach.DataSource = dv
            grvDanhSach.ViewCaption = "DANH SÁCH THÍ SINH THUỘC NGÀNH GẦN, KHÁC HỌC BỔ SUNG KIẾN THỨC MÔN " & mTen_mon.ToUpper & " :" & dv.Count
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub frmESS_ChonSinhVienThuocMonBSKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lblHeader.Text = "THÊM SINH VIÊN CHO LỚP BỔ SUNG KIẾN THỨC: " & mTen_lop.ToUpper
            Dim objLop As New LopBSKT_Bussines
            Dim dv As DataView = objLop.HienThi_DanhSach_ChuaHoc(mID_dot_tuyen, mID_mon).DefaultView
            If chkDungNganh.Checked Then dv.RowFilter = "ID_chuyen_nganh = " & mID_chuyen_nganh
            grcDanhSach.DataSource = dv
            grvDanhSach.ViewCaption = "DANH SÁCH THÍ SINH THUỘC NGÀNH GẦN, KHÁC HỌC BỔ SUNG KIẾN THỨC MÔN " & mTen_mon.ToUpper & " :" & dv.Count
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdADD_Click(sender As Object, e As EventArgs) Handles cmdADD.Click
        Try
            Dim dv As DataView = grvDanhSach.DataSource
            ' Walks backwards because removing a table row also drops it from the view and shifts
            ' later indexes; going forwards would skip the row after each removal.
            For i As Integer = dv.Count - 1 To 0 Step -1
                If Not dv(i)("Chon") Then
                    dv.Table.Rows.Remove(dv(i).Row)
                End If
            Next
            ' ToTable copies only rows that pass the current RowFilter, so unticked rows and rows
            ' hidden by the specialization filter are both left out.
            dt = dv.ToTable
            Me.Close()
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Overloads Sub ShowDialog(ID_dot_tuyen As Integer, ID_mon As Integer, ID_chuyen_nganh As Integer, Ten_mon As String, Ten_lop As String)
        mID_dot_tuyen = ID_dot_tuyen
        mID_mon = ID_mon
        mTen_mon = Ten_mon
        mTen_lop = Ten_lop
        mID_chuyen_nganh = ID_chuyen_nganh
        ' The fields are set first because Load runs inside this call and reads them.
        MyBase.ShowDialog()
    End Sub
End Class
