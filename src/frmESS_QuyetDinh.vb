' Edits the decision text stored for one admission year and intake round, both fixed when the form
' is constructed. On load it copies any saved text into the text box. The save button then writes
' it back, updating the existing row or inserting one.
Imports ESS.Bussines
Public Class frmESS_QuyetDinh
    Dim mclsDM As New DanhMuc_Bussines
    Dim mNam_tuyen_sinh As Integer = 0
    Dim mID_dot_tuyen As Integer = 0

    ''' <summary>
    ''' The two keys are stored here and used in the WHERE clause of every query the form runs.
    ''' </summary>
    Sub New(ByVal Nam_tuyen_sinh As Integer, ByVal ID_dot_tuyen As Integer)
        InitializeComponent()
        mNam_tuyen_sinh = Nam_tuyen_sinh
        mID_dot_tuyen = ID_dot_tuyen
    End Sub
    Private Sub btnThoat_Click(sender As Object, e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub cmdCheck_Diem_Click(sender As Object, e As EventArgs) Handles cmdCheck_Diem.Click
        Try
            Dim sSQL As String
            sSQL = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & mNam_tuyen_sinh & " AND ID_dot_tuyen=" & mID_dot_tuyen
            Dim dtDM As DataTable = mclsDM.LoadDanhMuc(sSQL)
            ' When a row already exists for this year and round it is updated; otherwise a new row
            ' is inserted.
            If dtDM.Rows.Count > 0 Then
                ' Single quotes are doubled so the text stays inside the N'...' literal, e.g.
                ' O'Hara becomes O''Hara.
                sSQL = "UPDATE TS_QuyetDinh_TuyenSinh SET Noi_dung_quyet_dinh=N'" & txtNoi_dung_quyet_dinh.Text.ToString.Trim().Replace("'", "''") & "' WHERE Nam_tuyen_sinh=" & mNam_tuyen_sinh & " AND ID_dot_tuyen=" & mID_dot_tuyen
                mclsDM.Execute(sSQL)
            Else
                sSQL = "INSERT INTO TS_QuyetDinh_TuyenSinh (Nam_tuyen_sinh,ID_dot_tuyen,Noi_dung_quyet_dinh) VALUES (" & mNam_tuyen_sinh & "," & mID_dot_tuyen & ",N'" & txtNoi_dung_quyet_dinh.Text.ToString.Trim().Replace("'", "''") & "')"
                mclsDM.Execute(sSQL)
            End If
        Catch ex As Exception
            ' Errors are shown in a message box; a successful save shows nothing.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
    End Sub

    Private Sub frmESS_QuyetDinh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim sSQL As String
            sSQL = "SELECT * FROM TS_QuyetDinh_TuyenSinh WHERE Nam_tuyen_sinh=" & mNam_tuyen_sinh & " AND ID_dot_tuyen=" & mID_dot_tuyen
            Dim dtDM As DataTable = mclsDM.LoadDanhMuc(sSQL)
            ' Only the first matching row is read; with no row the text box keeps its initial
            ' text, and any error is ignored.
            If dtDM.Rows.Count > 0 Then
                txtNoi_dung_quyet_dinh.Text = CStr(dtDM.Rows(0).Item("Noi_dung_quyet_dinh"))
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
