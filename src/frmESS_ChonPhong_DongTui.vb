''' <summary>
''' Shows a caller's table of rooms so the user can enter a quantity for each row. Save is refused
''' while any row's So_luong is blank. A successful save sets Tag to 1 and closes the form. The
''' caller reads the entered quantities from the same table, because _dt is the caller's table and
''' the grid edits it directly.
''' </summary>
Public Class frmESS_ChonPhong_DongTui
    Public _dt As DataTable
    Public Sub New(ByVal dt As DataTable)
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If Not dt.Columns.Contains("So_luong") Then
            ' Adds the column to the caller's table itself, so it is still there after the form
            ' closes.
            dt.Columns.Add("So_luong", GetType(Integer))
        End If
        _dt = dt
    End Sub

    Private Sub frmESS_ChonPhong_DongTui_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        grcDanhSach.DataSource = _dt
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim dtPhong As DataView = grvDanhSach.DataSource
        For i = 0 To dtPhong.Count - 1
            ' A DBNull cell gives "" from ToString, so empty cells are caught here.
            If dtPhong(i)("So_luong").ToString.Trim = "" Then
                Thongbao("Vui lòng nhập đầy đủ số lượng", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        Next
        Me.Tag = 1
        Me.Close()
    End Sub
End Class
